namespace ElveTra
{
    public partial class frmITR2_26 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return this._TabControl1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.DrawItemEventHandler evDrawItem = this.TabControl1_DrawItem;
                global::System.EventHandler evClick = this.TabControl1_Click;
                global::System.Windows.Forms.TabControl temp = this._TabControl1;
                if (temp != null)
                {
                    temp.DrawItem -= evDrawItem;
                    temp.Click -= evClick;
                }

                this._TabControl1 = value;
                temp = this._TabControl1;
                if (temp != null)
                {
                    temp.DrawItem += evDrawItem;
                    temp.Click += evClick;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Button btnPrev
        {
            get
            {
                return this._btnPrev;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evClick = this.btnPrev_Click;
                global::System.Windows.Forms.Button temp = this._btnPrev;
                if (temp != null)
                {
                    temp.Click -= evClick;
                }

                this._btnPrev = value;
                temp = this._btnPrev;
                if (temp != null)
                {
                    temp.Click += evClick;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Button btnNext
        {
            get
            {
                return this._btnNext;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evClick = this.btnNext_Click;
                global::System.Windows.Forms.Button temp = this._btnNext;
                if (temp != null)
                {
                    temp.Click -= evClick;
                }

                this._btnNext = value;
                temp = this._btnNext;
                if (temp != null)
                {
                    temp.Click += evClick;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TabPage TabPage4
        {
            get
            {
                return this._TabPage4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evClick = this.TabPage4_Click;
                global::System.Windows.Forms.TabPage temp = this._TabPage4;
                if (temp != null)
                {
                    temp.Click -= evClick;
                }

                this._TabPage4 = value;
                temp = this._TabPage4;
                if (temp != null)
                {
                    temp.Click += evClick;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TabPage TabPage7
        {
            get
            {
                return this._TabPage7;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evClick = this.TabPage7_Click;
                global::System.Windows.Forms.TabPage temp = this._TabPage7;
                if (temp != null)
                {
                    temp.Click -= evClick;
                }

                this._TabPage7 = value;
                temp = this._TabPage7;
                if (temp != null)
                {
                    temp.Click += evClick;
                }
            }
        }
        internal virtual global::System.Windows.Forms.ToolTip ToolTip1
        {
            get
            {
                return this._ToolTip1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.DrawToolTipEventHandler evDraw = this.ToolTip1_Draw;
                global::System.Windows.Forms.ToolTip temp = this._ToolTip1;
                if (temp != null)
                {
                    temp.Draw -= evDraw;
                }

                this._ToolTip1 = value;
                temp = this._ToolTip1;
                if (temp != null)
                {
                    temp.Draw += evDraw;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtCGIncome
        {
            get
            {
                return this._txtCGIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtCGIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtCGIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtCGIncome = value;
                temp = this._txtCGIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return this._txtLTCG;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtTotalSTCG_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtLTCG;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtLTCG = value;
                temp = this._txtLTCG;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtLTCGSpecialRateDTAA
        {
            get
            {
                return this._txtLTCGSpecialRateDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtLTCGwithIndex_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtLTCGSpecialRateDTAA;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtLTCGSpecialRateDTAA = value;
                temp = this._txtLTCGSpecialRateDTAA;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return this._txtTotalSTCG;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtTotalSTCG_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtTotalSTCG;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtTotalSTCG = value;
                temp = this._txtTotalSTCG;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return this._txtSTCG30Per;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSTCG15Per_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtSTCG30Per;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtSTCG30Per = value;
                temp = this._txtSTCG30Per;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return this._txtHPIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtHPIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtHPIncome = value;
                temp = this._txtHPIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtSalIncome
        {
            get
            {
                return this._txtSalIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtSalIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtSalIncome = value;
                temp = this._txtSalIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtBalanceTotalIncome
        {
            get
            {
                return this._txtBalanceTotalIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSplIncome_TextChanged;
                global::System.EventHandler evTextChanged1 = this.txtBalanceTotalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtBalanceTotalIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                    temp.TextChanged -= evTextChanged1;
                }

                this._txtBalanceTotalIncome = value;
                temp = this._txtBalanceTotalIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                    temp.TextChanged += evTextChanged1;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtDeductionChapVIA
        {
            get
            {
                return this._txtDeductionChapVIA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtGrossTotalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtDeductionChapVIA;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtDeductionChapVIA = value;
                temp = this._txtDeductionChapVIA;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtSplIncome
        {
            get
            {
                return this._txtSplIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSplIncome_TextChanged;
                global::System.EventHandler evTextChanged1 = this.txtGrossTotalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtSplIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                    temp.TextChanged -= evTextChanged1;
                }

                this._txtSplIncome = value;
                temp = this._txtSplIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                    temp.TextChanged += evTextChanged1;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return this._txtGrossTotalIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtGrossTotalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtGrossTotalIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtGrossTotalIncome = value;
                temp = this._txtGrossTotalIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtBfLossesSetOff
        {
            get
            {
                return this._txtBfLossesSetOff;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtBalanceAftSetOff_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtBfLossesSetOff;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtBfLossesSetOff = value;
                temp = this._txtBfLossesSetOff;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtBalanceAftSetOff
        {
            get
            {
                return this._txtBalanceAftSetOff;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtBalanceAftSetOff_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtBalanceAftSetOff;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtBalanceAftSetOff = value;
                temp = this._txtBalanceAftSetOff;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get
            {
                return this._txtLossesOfCurrentYear;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtTotal_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtLossesOfCurrentYear;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtLossesOfCurrentYear = value;
                temp = this._txtLossesOfCurrentYear;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return this._txtTotalOtherSourceIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler evTextChanged = this.txtSalIncome_TextChanged;
                global::System.Windows.Forms.TextBox temp = this._txtTotalOtherSourceIncome;
                if (temp != null)
                {
                    temp.TextChanged -= evTextChanged;
                }

                this._txtTotalOtherSourceIncome = value;
                temp = this._txtTotalOtherSourceIncome;
                if (temp != null)
                {
                    temp.TextChanged += evTextChanged;
                }
            }
        }
    }
}

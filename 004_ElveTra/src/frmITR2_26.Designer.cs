namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR2_26 : global::System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.Panel _Panel3;
        internal virtual global::System.Windows.Forms.Panel Panel3
        {
            get
            {
                return this._Panel3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Panel3 = value;
            }
        }

        private global::System.Windows.Forms.TabControl _TabControl1;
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

        private global::System.Windows.Forms.TabPage _TabPage2;
        internal virtual global::System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return this._TabPage2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage2 = value;
            }
        }

        private global::System.Windows.Forms.Button _btnPrev;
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

        private global::System.Windows.Forms.Button _btnNext;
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

        private global::System.Windows.Forms.Panel _Panel1;
        internal virtual global::System.Windows.Forms.Panel Panel1
        {
            get
            {
                return this._Panel1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Panel1 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage3;
        internal virtual global::System.Windows.Forms.TabPage TabPage3
        {
            get
            {
                return this._TabPage3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage3 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage4;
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

        private global::System.Windows.Forms.TabPage _TabPage5;
        internal virtual global::System.Windows.Forms.TabPage TabPage5
        {
            get
            {
                return this._TabPage5;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage5 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage6;
        internal virtual global::System.Windows.Forms.TabPage TabPage6
        {
            get
            {
                return this._TabPage6;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage6 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage7;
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

        private global::System.Windows.Forms.TabPage _TabPage8;
        internal virtual global::System.Windows.Forms.TabPage TabPage8
        {
            get
            {
                return this._TabPage8;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage8 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage9;
        internal virtual global::System.Windows.Forms.TabPage TabPage9
        {
            get
            {
                return this._TabPage9;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage9 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage10;
        internal virtual global::System.Windows.Forms.TabPage TabPage10
        {
            get
            {
                return this._TabPage10;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage10 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage11;
        internal virtual global::System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return this._TabPage11;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage11 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage12;
        internal virtual global::System.Windows.Forms.TabPage TabPage12
        {
            get
            {
                return this._TabPage12;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage12 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage13;
        internal virtual global::System.Windows.Forms.TabPage TabPage13
        {
            get
            {
                return this._TabPage13;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage13 = value;
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage14;
        internal virtual global::System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return this._TabPage14;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage14 = value;
            }
        }

        private global::System.Windows.Forms.ToolTip _ToolTip1;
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

        private global::System.Windows.Forms.Label _Label50;
        internal virtual global::System.Windows.Forms.Label Label50
        {
            get
            {
                return this._Label50;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label50 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label48;
        internal virtual global::System.Windows.Forms.Label Label48
        {
            get
            {
                return this._Label48;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label48 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label47;
        internal virtual global::System.Windows.Forms.Label Label47
        {
            get
            {
                return this._Label47;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label47 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label45;
        internal virtual global::System.Windows.Forms.Label Label45
        {
            get
            {
                return this._Label45;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label45 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label44;
        internal virtual global::System.Windows.Forms.Label Label44
        {
            get
            {
                return this._Label44;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label44 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label43;
        internal virtual global::System.Windows.Forms.Label Label43
        {
            get
            {
                return this._Label43;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label43 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label42;
        internal virtual global::System.Windows.Forms.Label Label42
        {
            get
            {
                return this._Label42;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label42 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label41;
        internal virtual global::System.Windows.Forms.Label Label41
        {
            get
            {
                return this._Label41;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label41 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label40;
        internal virtual global::System.Windows.Forms.Label Label40
        {
            get
            {
                return this._Label40;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label40 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label39;
        internal virtual global::System.Windows.Forms.Label Label39
        {
            get
            {
                return this._Label39;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label39 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label38;
        internal virtual global::System.Windows.Forms.Label Label38
        {
            get
            {
                return this._Label38;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label38 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label37;
        internal virtual global::System.Windows.Forms.Label Label37
        {
            get
            {
                return this._Label37;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label37 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label36;
        internal virtual global::System.Windows.Forms.Label Label36
        {
            get
            {
                return this._Label36;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label36 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label35;
        internal virtual global::System.Windows.Forms.Label Label35
        {
            get
            {
                return this._Label35;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label35 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label60;
        internal virtual global::System.Windows.Forms.Label Label60
        {
            get
            {
                return this._Label60;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label60 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label59;
        internal virtual global::System.Windows.Forms.Label Label59
        {
            get
            {
                return this._Label59;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label59 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label58;
        internal virtual global::System.Windows.Forms.Label Label58
        {
            get
            {
                return this._Label58;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label58 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label57;
        internal virtual global::System.Windows.Forms.Label Label57
        {
            get
            {
                return this._Label57;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label57 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label56;
        internal virtual global::System.Windows.Forms.Label Label56
        {
            get
            {
                return this._Label56;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label56 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label55;
        internal virtual global::System.Windows.Forms.Label Label55
        {
            get
            {
                return this._Label55;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label55 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label54;
        internal virtual global::System.Windows.Forms.Label Label54
        {
            get
            {
                return this._Label54;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label54 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label52;
        internal virtual global::System.Windows.Forms.Label Label52
        {
            get
            {
                return this._Label52;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label52 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label51;
        internal virtual global::System.Windows.Forms.Label Label51
        {
            get
            {
                return this._Label51;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label51 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label61;
        internal virtual global::System.Windows.Forms.Label Label61
        {
            get
            {
                return this._Label61;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label61 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCGIncome;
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

        private global::System.Windows.Forms.TextBox _txtLTCG;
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

        private global::System.Windows.Forms.TextBox _txtLTCGSpecialRateDTAA;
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

        private global::System.Windows.Forms.TextBox _txtTotalSTCG;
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

        private global::System.Windows.Forms.TextBox _txtSTCG30Per;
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

        private global::System.Windows.Forms.TextBox _txtHPIncome;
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

        private global::System.Windows.Forms.TextBox _txtSalIncome;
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

        private global::System.Windows.Forms.TextBox _txtBalanceTotalIncome;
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

        private global::System.Windows.Forms.TextBox _txtDeductionChapVIA;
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

        private global::System.Windows.Forms.TextBox _txtSplIncome;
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

        private global::System.Windows.Forms.TextBox _txtGrossTotalIncome;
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

        private global::System.Windows.Forms.TextBox _txtBfLossesSetOff;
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

        private global::System.Windows.Forms.TextBox _txtBalanceAftSetOff;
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

        private global::System.Windows.Forms.TextBox _txtLossesOfCurrentYear;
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

        private global::System.Windows.Forms.TextBox _txtTotalOtherSourceIncome;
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

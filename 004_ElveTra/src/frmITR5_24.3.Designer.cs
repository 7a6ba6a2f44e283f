namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtUD1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label174
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label174;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label174 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotal10AA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotal10AA;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(txtTotal10AA_TextChanged);
                if (_txtTotal10AA is not null)
                {
                    _txtTotal10AA.TextChanged -= eventHandler;
                }

                _txtTotal10AA = value;
                if (_txtTotal10AA is not null)
                {
                    _txtTotal10AA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label267
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label267;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label173
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label173;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label265
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label265;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage10;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label70
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label70;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label181
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label181;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label184
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label184;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label183
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label183;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label182
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label182;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage21
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage21;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label199
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label199;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label197
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label197;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage11
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage11;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label73
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label73;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage12
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage12;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label277
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label277;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalTCS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalTCS;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(txtTotalTCS_TextChanged);
                if (_txtTotalTCS is not null)
                {
                    _txtTotalTCS.TextChanged -= eventHandler;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS is not null)
                {
                    _txtTotalTCS.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label172
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label172;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalAdvanceTax;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label109
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label109;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label196
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label196;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label74
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label74;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage13;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboTR
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboTR;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label219
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label219;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalTaxRefund;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label221
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label221;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxReliefAY
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxReliefAY;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label218
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label218;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTxReliefUS90A;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotTaxOnFSI;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label114
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label114;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(txtTotIncDTANotAppl_TextChanged);
                if (_txtTotIncDTANotAppl is not null)
                {
                    _txtTotIncDTANotAppl.TextChanged -= eventHandler;
                }

                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl is not null)
                {
                    _txtTotIncDTANotAppl.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label3;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotIncDTAAppl;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(txtTotIncDTAAppl_TextChanged);
                if (_txtTotIncDTAAppl is not null)
                {
                    _txtTotIncDTAAppl.TextChanged -= eventHandler;
                }

                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl is not null)
                {
                    _txtTotIncDTAAppl.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label200
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label200;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label198
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label198;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage18
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage18;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label113
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label113;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage14
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage14;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label125
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label125;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboStatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboStatus;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new global::System.EventHandler(cboStatus_SelectedIndexChanged);
                if (_cboStatus is not null)
                {
                    _cboStatus.SelectedIndexChanged -= eventHandler;
                }

                _cboStatus = value;
                if (_cboStatus is not null)
                {
                    _cboStatus.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label6;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLLPIN
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLLPIN;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLLPIN = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskNoticeDate;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label203
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label203;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboReturnCode
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboReturnCode;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnCode = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label166
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label166;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboResStatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboResStatus;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboResStatus = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label27;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskRetDate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskRetDate;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label26;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtReceiptNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReceiptNo;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label25;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboReturnType
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboReturnType;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label24
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label24;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label22
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label22;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboCountry
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboCountry;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCountry = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtEmail2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtEmail2;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label192
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label192;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label192 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label191
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label191;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label190
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label190;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label190 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOrgName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOrgName;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOrgName = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label5;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMobileNo2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtMobileNo2;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskDOB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskDOB;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskDOB = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOldName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOldName;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOldName = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label8;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }
    }
}

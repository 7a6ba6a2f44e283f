namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            get
            {
                return _Panel1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        private System.Windows.Forms.Label _lblFillFrom;

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        private System.Windows.Forms.PictureBox _PicPrint;

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicPrint_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicPrint_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicPrint;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicPrint = value;
                pb = _PicPrint;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicFillFrmComputation_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicFillFrmComputation_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicFillFrmComputation;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicFillFrmComputation = value;
                pb = _PicFillFrmComputation;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicNonEReturnAckno_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicNonEReturnAckno_MouseHover);
                System.EventHandler EventHandler3 = new System.EventHandler(PicNonEReturnAckno_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicNonEReturnAckno;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseHover -= EventHandler2;
                    pb.MouseEnter -= EventHandler3;
                }

                _PicNonEReturnAckno = value;
                pb = _PicNonEReturnAckno;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseHover += EventHandler2;
                    pb.MouseEnter += EventHandler3;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicValidateData;

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicValidateData_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicValidateData_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicValidateData;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicValidateData = value;
                pb = _PicValidateData;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicUploadReturn_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicUploadReturn_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicUploadReturn;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicUploadReturn = value;
                pb = _PicUploadReturn;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicImportJson;

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicImportXML_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicImportXML_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicImportJson;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicImportJson = value;
                pb = _PicImportJson;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicGenerateXML;

        internal virtual System.Windows.Forms.PictureBox PicGenerateXML
        {
            get
            {
                return _PicGenerateXML;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicGenerateXML_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicGenerateXML_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicGenerateXML;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicGenerateXML = value;
                pb = _PicGenerateXML;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicPreview;

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicPreview_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicPreview_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicPreview;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicPreview = value;
                pb = _PicPreview;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicSave;

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(PicSave_Click);
                System.EventHandler EventHandler2 = new System.EventHandler(PicSave_MouseEnter);
                System.Windows.Forms.PictureBox pb = _PicSave;
                if (pb != null)
                {
                    pb.Click -= EventHandler1;
                    pb.MouseEnter -= EventHandler2;
                }

                _PicSave = value;
                pb = _PicSave;
                if (pb != null)
                {
                    pb.Click += EventHandler1;
                    pb.MouseEnter += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.Button _btnNext;

        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(btnNext_Click);
                if (_btnNext != null)
                {
                    _btnNext.Click -= value1;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Button _btnPrev;

        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(btnPrev_Click);
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= value1;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += value1;
                }
            }
        }

        private System.Windows.Forms.TabControl _TabControl1;

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(TabControl1_Click);
                System.Windows.Forms.DrawItemEventHandler EventHandler2 = new System.Windows.Forms.DrawItemEventHandler(TabControl1_DrawItem);
                if (_TabControl1 != null)
                {
                    _TabControl1.Click -= EventHandler1;
                    _TabControl1.DrawItem -= EventHandler2;
                }

                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click += EventHandler1;
                    _TabControl1.DrawItem += EventHandler2;
                }
            }
        }

        private System.Windows.Forms.TabPage _TabPage2;

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        private System.Windows.Forms.Label _Label142;

        internal virtual System.Windows.Forms.Label Label142
        {
            get
            {
                return _Label142;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotal;

        internal virtual System.Windows.Forms.TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotal_TextChanged);
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged -= value1;
                }

                _txtTotal = value;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLossesOfCrYear;

        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAggregateIncome;

        internal virtual System.Windows.Forms.TextBox txtAggregateIncome
        {
            get
            {
                return _txtAggregateIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAggregateIncome = value;
            }
        }

        private System.Windows.Forms.Label _Label34;

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGAppRate;

        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate
        {
            get
            {
                return _txtSTCGAppRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSTCG15Per_TextChanged);
                System.EventHandler value2 = new System.EventHandler(txtSTCG15Per_TextChanged);
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged -= value1;
                    _txtSTCGAppRate.TextChanged -= value2;
                }

                _txtSTCGAppRate = value;
                if (_txtSTCGAppRate != null)
                {
                    _txtSTCGAppRate.TextChanged += value1;
                    _txtSTCGAppRate.TextChanged += value2;
                }
            }
        }

        private System.Windows.Forms.Label _Label222;

        internal virtual System.Windows.Forms.Label Label222
        {
            get
            {
                return _Label222;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSalIncome;

        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            get
            {
                return _txtSalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= value1;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label35;

        internal virtual System.Windows.Forms.Label Label35
        {
            get
            {
                return _Label35;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }

        private System.Windows.Forms.Label _Label36;

        internal virtual System.Windows.Forms.Label Label36
        {
            get
            {
                return _Label36;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        private System.Windows.Forms.Label _Label44;

        internal virtual System.Windows.Forms.Label Label44
        {
            get
            {
                return _Label44;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        private System.Windows.Forms.Label _Label45;

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        private System.Windows.Forms.Label _Label46;

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        private System.Windows.Forms.Label _Label47;

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        private System.Windows.Forms.Label _Label48;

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

        private System.Windows.Forms.Label _Label49;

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

        private System.Windows.Forms.TextBox _txtAgriIncome;

        internal virtual System.Windows.Forms.TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncome = value;
            }
        }

        private System.Windows.Forms.Label _Label50;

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

        private System.Windows.Forms.TextBox _txtSchSITotalIncome;

        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtDeductionChapVIA_TextChanged);
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged -= value1;
                }

                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtHPIncome;

        internal virtual System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return _txtHPIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged -= value1;
                }

                _txtHPIncome = value;
                if (_txtHPIncome != null)
                {
                    _txtHPIncome.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtBalanceTotalIncome;

        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
        {
            get
            {
                return _txtBalanceTotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSplIncome_TextChanged);
                System.EventHandler value2 = new System.EventHandler(txtDeductionChapVIA_TextChanged);
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged -= value1;
                    _txtBalanceTotalIncome.TextChanged -= value2;
                }

                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome != null)
                {
                    _txtBalanceTotalIncome.TextChanged += value1;
                    _txtBalanceTotalIncome.TextChanged += value2;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSTCG15Per;

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per
        {
            get
            {
                return _txtSTCG15Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSTCG15Per_TextChanged);
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged -= value1;
                }

                _txtSTCG15Per = value;
                if (_txtSTCG15Per != null)
                {
                    _txtSTCG15Per.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSTCG30Per;

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return _txtSTCG30Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCG30Per = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSplIncome;

        internal virtual System.Windows.Forms.TextBox txtSplIncome
        {
            get
            {
                return _txtSplIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSplIncome_TextChanged);
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged -= value1;
                }

                _txtSplIncome = value;
                if (_txtSplIncome != null)
                {
                    _txtSplIncome.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSTCG;

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return _txtTotalSTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotalSTCG_TextChanged);
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged -= value1;
                }

                _txtTotalSTCG = value;
                if (_txtTotalSTCG != null)
                {
                    _txtTotalSTCG.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtGrossTotalIncome_TextChanged);
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged -= value1;
                }

                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLTCG10Per;

        internal virtual System.Windows.Forms.TextBox txtLTCG10Per
        {
            get
            {
                return _txtLTCG10Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtLTCG15Per_TextChanged);
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged -= value1;
                }

                _txtLTCG10Per = value;
                if (_txtLTCG10Per != null)
                {
                    _txtLTCG10Per.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtBfLossesSetOff;

        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
        {
            get
            {
                return _txtBfLossesSetOff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtBalanceAftSetOff_TextChanged);
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged -= value1;
                }

                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff != null)
                {
                    _txtBfLossesSetOff.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLTCG20Per;

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per
        {
            get
            {
                return _txtLTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtLTCG15Per_TextChanged);
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged -= value1;
                }

                _txtLTCG20Per = value;
                if (_txtLTCG20Per != null)
                {
                    _txtLTCG20Per.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtBalanceAftSetOff;

        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
        {
            get
            {
                return _txtBalanceAftSetOff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtBalanceAftSetOff_TextChanged);
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged -= value1;
                }

                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff != null)
                {
                    _txtBalanceAftSetOff.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLTCG;

        internal virtual System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return _txtLTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotalSTCG_TextChanged);
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged -= value1;
                }

                _txtLTCG = value;
                if (_txtLTCG != null)
                {
                    _txtLTCG.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLossesOfCurrentYear;

        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotal_TextChanged);
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged -= value1;
                }

                _txtLossesOfCurrentYear = value;
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalOtherSourceIncome;

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged -= value1;
                }

                _txtTotalOtherSourceIncome = value;
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged += value1;
                }
            }
        }
    }
}

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotAppliedPY { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotReceivedCorpus { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotOpeningBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotClosingBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotRepayment { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotAppliedPY { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotLoanBorrow { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotOpeningBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate14 { get; set; }

        private System.Windows.Forms.TextBox _txtAccumulate15;

        internal virtual System.Windows.Forms.TextBox txtAccumulate15
        {
            get { return _txtAccumulate15; }
            set
            {
                if (_txtAccumulate15 != null)
                    _txtAccumulate15.TextChanged -= txtAccumulate15_TextChanged;
                _txtAccumulate15 = value;
                if (_txtAccumulate15 != null)
                    _txtAccumulate15.TextChanged += txtAccumulate15_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label lblITR7 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cbo22provisionFlag { get; set; }

        internal virtual System.Windows.Forms.Label Label2 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage25 { get; set; }

        internal virtual System.Windows.Forms.Label Label73 { get; set; }

        private FarPoint.Win.Spread.FpSpread _sprSchDA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchDA
        {
            get { return _sprSchDA; }
            set
            {
                if (_sprSchDA != null)
                {
                    _sprSchDA.Advance -= sprSchDA_Advance;
                    _sprSchDA.Change -= sprSchDA_Change;
                    ((System.Windows.Forms.Control)_sprSchDA).MouseDown -= sprSchDA_MouseDown;
                }
                _sprSchDA = value;
                if (_sprSchDA != null)
                {
                    _sprSchDA.Advance += sprSchDA_Advance;
                    _sprSchDA.Change += sprSchDA_Change;
                    ((System.Windows.Forms.Control)_sprSchDA).MouseDown += sprSchDA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchDA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label510 { get; set; }

        private FarPoint.Win.Spread.FpSpread _sprSchIA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchIA
        {
            get { return _sprSchIA; }
            set
            {
                if (_sprSchIA != null)
                {
                    _sprSchIA.Advance -= sprSchIA_Advance;
                    _sprSchIA.Change -= sprSchIA_Change;
                    ((System.Windows.Forms.Control)_sprSchIA).MouseDown -= sprSchIA_MouseDown;
                }
                _sprSchIA = value;
                if (_sprSchIA != null)
                {
                    _sprSchIA.Advance += sprSchIA_Advance;
                    _sprSchIA.Change += sprSchIA_Change;
                    ((System.Windows.Forms.Control)_sprSchIA).MouseDown += sprSchIA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchIA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label645 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage27 { get; set; }

        internal virtual System.Windows.Forms.Label Label797 { get; set; }

        private System.Windows.Forms.TextBox _txtTotalVDACG;

        internal virtual System.Windows.Forms.TextBox txtTotalVDACG
        {
            get { return _txtTotalVDACG; }
            set
            {
                if (_txtTotalVDACG != null)
                    _txtTotalVDACG.TextChanged -= txtCGC2_TextChanged;
                _txtTotalVDACG = value;
                if (_txtTotalVDACG != null)
                    _txtTotalVDACG.TextChanged += txtCGC2_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label811 { get; set; }

        internal virtual System.Windows.Forms.Label Label812 { get; set; }

        private FarPoint.Win.Spread.FpSpread _sprVDA;

        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get { return _sprVDA; }
            set
            {
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= sprVDA_Advance;
                    _sprVDA.Change -= sprVDA_Change;
                    _sprVDA.ComboCloseUp -= sprVDA_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprVDA).MouseDown -= sprVDA_MouseDown;
                }
                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += sprVDA_Advance;
                    _sprVDA.Change += sprVDA_Change;
                    _sprVDA.ComboCloseUp += sprVDA_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprVDA).MouseDown += sprVDA_MouseDown;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label369 { get; set; }

        private System.Windows.Forms.TextBox _txtpartB1CGd;

        internal virtual System.Windows.Forms.TextBox txtpartB1CGd
        {
            get { return _txtpartB1CGd; }
            set
            {
                if (_txtpartB1CGd != null)
                {
                    _txtpartB1CGd.TextChanged -= txtCGC2_TextChanged;
                    _txtpartB1CGd.TextChanged -= txtPartB1CGe_TextChanged;
                }
                _txtpartB1CGd = value;
                if (_txtpartB1CGd != null)
                {
                    _txtpartB1CGd.TextChanged += txtCGC2_TextChanged;
                    _txtpartB1CGd.TextChanged += txtPartB1CGe_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label368 { get; set; }

        private System.Windows.Forms.TextBox _txtPartB1CGe;

        internal virtual System.Windows.Forms.TextBox txtPartB1CGe
        {
            get { return _txtPartB1CGe; }
            set
            {
                if (_txtPartB1CGe != null)
                {
                    _txtPartB1CGe.TextChanged -= txtHPIncome_TextChanged;
                    _txtPartB1CGe.TextChanged -= txtPartB1CGe_TextChanged;
                }
                _txtPartB1CGe = value;
                if (_txtPartB1CGe != null)
                {
                    _txtPartB1CGe.TextChanged += txtHPIncome_TextChanged;
                    _txtPartB1CGe.TextChanged += txtPartB1CGe_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label370 { get; set; }

        private System.Windows.Forms.TextBox _txtIncExp1BUS80G;

        internal virtual System.Windows.Forms.TextBox txtIncExp1BUS80G
        {
            get { return _txtIncExp1BUS80G; }
            set
            {
                if (_txtIncExp1BUS80G != null)
                    _txtIncExp1BUS80G.TextChanged -= txtIncomeChargeable11B_TextChanged;
                _txtIncExp1BUS80G = value;
                if (_txtIncExp1BUS80G != null)
                    _txtIncExp1BUS80G.TextChanged += txtIncomeChargeable11B_TextChanged;
            }
        }

        private System.Windows.Forms.TextBox _txtIncExp3BUS80G;

        internal virtual System.Windows.Forms.TextBox txtIncExp3BUS80G
        {
            get { return _txtIncExp3BUS80G; }
            set
            {
                if (_txtIncExp3BUS80G != null)
                    _txtIncExp3BUS80G.TextChanged -= txtIncomeChargeable11B_TextChanged;
                _txtIncExp3BUS80G = value;
                if (_txtIncExp3BUS80G != null)
                    _txtIncExp3BUS80G.TextChanged += txtIncomeChargeable11B_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label778 { get; set; }

        internal virtual System.Windows.Forms.Label Label777 { get; set; }

        private System.Windows.Forms.TextBox _txt7Total;

        internal virtual System.Windows.Forms.TextBox txt7Total
        {
            get { return _txt7Total; }
            set
            {
                if (_txt7Total != null)
                    _txt7Total.TextChanged -= txtGrossIncome_TextChanged;
                _txt7Total = value;
                if (_txt7Total != null)
                    _txt7Total.TextChanged += txtGrossIncome_TextChanged;
            }
        }

        private System.Windows.Forms.TextBox _txtAmtDsllwblUs111RWS40AIA;

        internal virtual System.Windows.Forms.TextBox txtAmtDsllwblUs111RWS40AIA
        {
            get { return _txtAmtDsllwblUs111RWS40AIA; }
            set
            {
                if (_txtAmtDsllwblUs111RWS40AIA != null)
                    _txtAmtDsllwblUs111RWS40AIA.TextChanged -= txtIncomeChargeable11B_TextChanged;
                _txtAmtDsllwblUs111RWS40AIA = value;
                if (_txtAmtDsllwblUs111RWS40AIA != null)
                    _txtAmtDsllwblUs111RWS40AIA.TextChanged += txtIncomeChargeable11B_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label364 { get; set; }

        private System.Windows.Forms.TextBox _txtAmtExemption11D2017;

        internal virtual System.Windows.Forms.TextBox txtAmtExemption11D2017
        {
            get { return _txtAmtExemption11D2017; }
            set
            {
                if (_txtAmtExemption11D2017 != null)
                    _txtAmtExemption11D2017.TextChanged -= txtIncomeChargeable11B_TextChanged;
                _txtAmtExemption11D2017 = value;
                if (_txtAmtExemption11D2017 != null)
                    _txtAmtExemption11D2017.TextChanged += txtIncomeChargeable11B_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label365 { get; set; }

        internal virtual System.Windows.Forms.Label Label366 { get; set; }

        private System.Windows.Forms.TextBox _txtTotalAddition;

        internal virtual System.Windows.Forms.TextBox txtTotalAddition
        {
            get { return _txtTotalAddition; }
            set
            {
                if (_txtTotalAddition != null)
                    _txtTotalAddition.TextChanged -= txtBusinessTrustIncome_TextChanged;
                _txtTotalAddition = value;
                if (_txtTotalAddition != null)
                    _txtTotalAddition.TextChanged += txtBusinessTrustIncome_TextChanged;
            }
        }

        private System.Windows.Forms.TextBox _txtBusinessTrustIncome;

        internal virtual System.Windows.Forms.TextBox txtBusinessTrustIncome
        {
            get { return _txtBusinessTrustIncome; }
            set
            {
                if (_txtBusinessTrustIncome != null)
                    _txtBusinessTrustIncome.TextChanged -= txtBusinessTrustIncome_TextChanged;
                _txtBusinessTrustIncome = value;
                if (_txtBusinessTrustIncome != null)
                    _txtBusinessTrustIncome.TextChanged += txtBusinessTrustIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label367 { get; set; }

        private System.Windows.Forms.CheckBox _chkAuto6;

        internal virtual System.Windows.Forms.CheckBox chkAuto6
        {
            get { return _chkAuto6; }
            set
            {
                if (_chkAuto6 != null)
                    _chkAuto6.CheckedChanged -= chkAuto6_CheckedChanged;
                _chkAuto6 = value;
                if (_chkAuto6 != null)
                    _chkAuto6.CheckedChanged += chkAuto6_CheckedChanged;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDate9A { get; set; }

        internal virtual System.Windows.Forms.Label Label640 { get; set; }

        internal virtual System.Windows.Forms.Label Label355 { get; set; }

        private System.Windows.Forms.TextBox _txtTotalDed;

        internal virtual System.Windows.Forms.TextBox txtTotalDed
        {
            get { return _txtTotalDed; }
            set
            {
                if (_txtTotalDed != null)
                    _txtTotalDed.TextChanged -= txtBusinessTrustIncome_TextChanged;
                _txtTotalDed = value;
                if (_txtTotalDed != null)
                    _txtTotalDed.TextChanged += txtBusinessTrustIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label356 { get; set; }

        internal virtual System.Windows.Forms.Label Label357 { get; set; }

        internal virtual System.Windows.Forms.Label Label358 { get; set; }

        internal virtual System.Windows.Forms.Label Label359 { get; set; }
    }
}

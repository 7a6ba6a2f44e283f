using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        public frmITR1_25()
        {
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR1_KeyDown);
            FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR1_FormClosing);
            Load += new System.EventHandler(ITR1_Load);
            dtTaxDetails = new System.Data.DataTable();
            dtAssesseeInfo = new System.Data.DataTable();
            blnFormLoad = false;
            blnNonAck = false;
            textpattern = "^[ A-Za-z0-9!@#$%&*()_+;:',.<>=?/|\\\\\\\\[\\\\]\\\"`'\\t\\r\\n{}-]*$";
            bw = new System.ComponentModel.BackgroundWorker();
            intM = 0;
            InitializeComponent();
        }

        internal virtual TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= obj;
                }

                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged -= obj;
                }

                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtTotEligibleDonat80G
        {
            get
            {
                return _txtTotEligibleDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotEligibleDonat80G = value;
            }
        }

        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuInsertRow_Click;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= obj;
                }

                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += obj;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuDeleteRow_Click;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click -= obj;
                }

                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click += obj;
                }
            }
        }

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual Label Label3
        {
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual Label Label48
        {
            get
            {
                return _Label48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16AB
        {
            get
            {
                return _sprTDS16AB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprTDS16AB_Advance1;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprTDS16AB_Change;
                MouseEventHandler obj3 = sprTDS16AB_MouseDown;
                if (_sprTDS16AB != null)
                {
                    _sprTDS16AB.Advance -= obj1;
                    _sprTDS16AB.Change -= obj2;
                    _sprTDS16AB.MouseDown -= obj3;
                }

                _sprTDS16AB = value;
                if (_sprTDS16AB != null)
                {
                    _sprTDS16AB.Advance += obj1;
                    _sprTDS16AB.Change += obj2;
                    _sprTDS16AB.MouseDown += obj3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16AB_Sheet1
        {
            get
            {
                return _sprTDS16AB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler obj = sprTDS16AB_Sheet1_CellChanged1;
                if (_sprTDS16AB_Sheet1 != null)
                {
                    _sprTDS16AB_Sheet1.CellChanged -= obj;
                }

                _sprTDS16AB_Sheet1 = value;
                if (_sprTDS16AB_Sheet1 != null)
                {
                    _sprTDS16AB_Sheet1.CellChanged += obj;
                }
            }
        }

        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPayable = value;
            }
        }

        internal virtual TextBox txtTotalTaxPaid
        {
            get
            {
                return _txtTotalTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalTaxPaid_TextChanged_1;
                if (_txtTotalTaxPaid != null)
                {
                    _txtTotalTaxPaid.TextChanged -= obj;
                }

                _txtTotalTaxPaid = value;
                if (_txtTotalTaxPaid != null)
                {
                    _txtTotalTaxPaid.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSATaxPaid_TextChanged;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged -= obj;
                }

                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTDSPaid_TextChanged;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= obj;
                }

                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAdvTaxPaid_TextChanged;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= obj;
                }

                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label56
        {
            get
            {
                return _Label56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label56 = value;
            }
        }

        internal virtual Label Label55
        {
            get
            {
                return _Label55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label55 = value;
            }
        }

        internal virtual Label Label54
        {
            get
            {
                return _Label54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label54 = value;
            }
        }

        internal virtual Label Label53
        {
            get
            {
                return _Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual Label Label52
        {
            get
            {
                return _Label52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label52 = value;
            }
        }

        internal virtual TextBox txtTotAmtClaimed
        {
            get
            {
                return _txtTotAmtClaimed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmtClaimed = value;
            }
        }

        internal virtual TextBox txtTotTaxDctdOthThanSal
        {
            get
            {
                return _txtTotTaxDctdOthThanSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDctdOthThanSal = value;
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprTDS16A_Advance1;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprTDS16A_Change;
                MouseEventHandler obj3 = sprTDS16A_MouseDown;
                FarPoint.Win.Spread.CellClickEventHandler obj4 = sprTDS16A_CellClick;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= obj1;
                    _sprTDS16A.Change -= obj2;
                    _sprTDS16A.MouseDown -= obj3;
                    _sprTDS16A.CellClick -= obj4;
                }

                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += obj1;
                    _sprTDS16A.Change += obj2;
                    _sprTDS16A.MouseDown += obj3;
                    _sprTDS16A.CellClick += obj4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRefund = value;
            }
        }

        internal virtual Label Label58
        {
            get
            {
                return _Label58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label58 = value;
            }
        }

        internal virtual TextBox txtTotAdvTxAmt
        {
            get
            {
                return _txtTotAdvTxAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAdvTxAmt = value;
            }
        }

        internal virtual Label Label50
        {
            get
            {
                return _Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return _txtTotTaxDeductedFrmSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDeductedFrmSal = value;
            }
        }

        internal virtual MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        internal virtual Label Label86
        {
            get
            {
                return _Label86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }

        internal virtual Label Label89
        {
            get
            {
                return _Label89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label89 = value;
            }
        }

        internal virtual Label Label88
        {
            get
            {
                return _Label88;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label88 = value;
            }
        }

        internal virtual TextBox txtTaxPayableAfterRebate
        {
            get
            {
                return _txtTaxPayableAfterRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTaxPayableAfterRebate_TextChanged;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged -= obj;
                }

                _txtTaxPayableAfterRebate = value;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txt87A
        {
            get
            {
                return _txt87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt87A_TextChanged;
                if (_txt87A != null)
                {
                    _txt87A.TextChanged -= obj;
                }

                _txt87A = value;
                if (_txt87A != null)
                {
                    _txt87A.TextChanged += obj;
                }
            }
        }

        internal virtual ComboBox cboHPType
        {
            get
            {
                return _cboHPType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboHPType = value;
            }
        }

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        internal virtual MaskedTextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
            }
        }

        internal virtual Panel Panel4
        {
            get
            {
                return _Panel4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel4 = value;
            }
        }

        internal virtual TabPage TabPage7
        {
            get
            {
                return _TabPage7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage7 = value;
            }
        }

        internal virtual MaskedTextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationPAN = value;
            }
        }

        internal virtual Label Label4
        {
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual Label Label20
        {
            get
            {
                return _Label20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        internal virtual Label Label57
        {
            get
            {
                return _Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label57 = value;
            }
        }

        internal virtual Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual Label Label51
        {
            get
            {
                return _Label51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label51 = value;
            }
        }

        internal virtual Label Label47
        {
            get
            {
                return _Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual Label Label60
        {
            get
            {
                return _Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }

        internal virtual Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual Label Label287
        {
            get
            {
                return _Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }

        internal virtual Label Label286
        {
            get
            {
                return _Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        internal virtual Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        internal virtual Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        internal virtual Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }
    }
}

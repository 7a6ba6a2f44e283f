using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get { return _sprITRUReasons; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprReasons_Advance);
                MouseEventHandler value2 = new MouseEventHandler(sprITRUReasons_MouseDown);
                FarPoint.Win.Spread.FpSpread tmp = _sprITRUReasons;
                if (tmp is object)
                {
                    tmp.Advance -= value1;
                    ((Control)tmp).MouseDown -= value2;
                }

                _sprITRUReasons = value;
                tmp = _sprITRUReasons;
                if (tmp is object)
                {
                    tmp.Advance += value1;
                    ((Control)tmp).MouseDown += value2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
        {
            get { return _sprITRUReasons_Sheet1; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
        {
            get { return _cboITRUTaxcredit; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        private System.Windows.Forms.Label _Label495;

        internal virtual System.Windows.Forms.Label Label495
        {
            get { return _Label495; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUAssyr;

        internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
        {
            get { return _cboITRUAssyr; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(cboITRUAssyr_SelectedIndexChanged);
                System.Windows.Forms.ComboBox tmp = _cboITRUAssyr;
                if (tmp is object)
                {
                    tmp.SelectedIndexChanged -= value1;
                }

                _cboITRUAssyr = value;
                tmp = _cboITRUAssyr;
                if (tmp is object)
                {
                    tmp.SelectedIndexChanged += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label496;

        internal virtual System.Windows.Forms.Label Label496
        {
            get { return _Label496; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label496 = value;
            }
        }

        private System.Windows.Forms.Label _Label497;

        internal virtual System.Windows.Forms.Label Label497
        {
            get { return _Label497; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUField139;

        internal virtual System.Windows.Forms.ComboBox cboITRUField139
        {
            get { return _cboITRUField139; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        private System.Windows.Forms.Label _Label498;

        internal virtual System.Windows.Forms.Label Label498
        {
            get { return _Label498; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label498 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAssesseeName;

        internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName
        {
            get { return _txtITRUAssesseeName; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        private System.Windows.Forms.Label _Label499;

        internal virtual System.Windows.Forms.Label Label499
        {
            get { return _Label499; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label499 = value;
            }
        }

        private System.Windows.Forms.Label _Label500;

        internal virtual System.Windows.Forms.Label Label500
        {
            get { return _Label500; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }

        private System.Windows.Forms.Label _Label501;

        internal virtual System.Windows.Forms.Label Label501
        {
            get { return _Label501; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label501 = value;
            }
        }

        private System.Windows.Forms.Label _Label502;

        internal virtual System.Windows.Forms.Label Label502
        {
            get { return _Label502; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUpdatingInc;

        internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc
        {
            get { return _cboITRUpdatingInc; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUpdatingInc = value;
            }
        }

        private System.Windows.Forms.Label _Label503;

        internal virtual System.Windows.Forms.Label Label503
        {
            get { return _Label503; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUfill139;

        internal virtual System.Windows.Forms.ComboBox cboITRUfill139
        {
            get { return _cboITRUfill139; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUfill139 = value;
            }
        }

        private System.Windows.Forms.Label _Label504;

        internal virtual System.Windows.Forms.Label Label504
        {
            get { return _Label504; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label504 = value;
            }
        }

        private System.Windows.Forms.Label _Label505;

        internal virtual System.Windows.Forms.Label Label505
        {
            get { return _Label505; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label505 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAdhaarId;

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId
        {
            get { return _txtITRUAdhaarId; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarId = value;
            }
        }

        private System.Windows.Forms.Label _Label506;

        internal virtual System.Windows.Forms.Label Label506
        {
            get { return _Label506; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label506 = value;
            }
        }

        private System.Windows.Forms.Label _Label507;

        internal virtual System.Windows.Forms.Label Label507
        {
            get { return _Label507; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label507 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAdhaarNo;

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo
        {
            get { return _txtITRUAdhaarNo; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskITRUDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAck_TextChanged);
                System.Windows.Forms.MaskedTextBox tmp = _mskITRUDate;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _mskITRUDate = value;
                tmp = _mskITRUDate;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAck;

        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get { return _txtITRUAck; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAck_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAck;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAck = value;
                tmp = _txtITRUAck;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label508;

        internal virtual System.Windows.Forms.Label Label508
        {
            get { return _Label508; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label508 = value;
            }
        }

        private System.Windows.Forms.Label _Label509;

        internal virtual System.Windows.Forms.Label Label509
        {
            get { return _Label509; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label509 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage34;

        internal virtual System.Windows.Forms.TabPage TabPage34
        {
            get { return _TabPage34; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage34 = value;
            }
        }

        private System.Windows.Forms.Label _Label510;

        internal virtual System.Windows.Forms.Label Label510
        {
            get { return _Label510; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label510 = value;
            }
        }

        private System.Windows.Forms.Label _Label512;

        internal virtual System.Windows.Forms.Label Label512
        {
            get { return _Label512; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label512 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get { return _sprITRUTxPayment2; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment2_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment2_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprITRUTxPayment2_MouseDown);
                FarPoint.Win.Spread.FpSpread tmp = _sprITRUTxPayment2;
                if (tmp is object)
                {
                    tmp.Advance -= value1;
                    tmp.Change -= value2;
                    ((Control)tmp).MouseDown -= value3;
                }

                _sprITRUTxPayment2 = value;
                tmp = _sprITRUTxPayment2;
                if (tmp is object)
                {
                    tmp.Advance += value1;
                    tmp.Change += value2;
                    ((Control)tmp).MouseDown += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get { return _sprITRUTxPayment2_Sheet1; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment2_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRU140B2;

        internal virtual System.Windows.Forms.TextBox txtITRU140B2
        {
            get { return _txtITRU140B2; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRU140B2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRURelifamt;

        internal virtual System.Windows.Forms.TextBox txtITRURelifamt
        {
            get { return _txtITRURelifamt; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRURelifamt = value;
            }
        }

        private System.Windows.Forms.Label _Label514;

        internal virtual System.Windows.Forms.Label Label514
        {
            get { return _Label514; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label514 = value;
            }
        }

        private System.Windows.Forms.Label _Label515;

        internal virtual System.Windows.Forms.Label Label515
        {
            get { return _Label515; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        private System.Windows.Forms.Label _Label516;

        internal virtual System.Windows.Forms.Label Label516
        {
            get { return _Label516; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get { return _sprITRUTxPayment; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprITRUTxPayment_MouseDown);
                FarPoint.Win.Spread.FpSpread tmp = _sprITRUTxPayment;
                if (tmp is object)
                {
                    tmp.Advance -= value1;
                    tmp.Change -= value2;
                    ((Control)tmp).MouseDown -= value3;
                }

                _sprITRUTxPayment = value;
                tmp = _sprITRUTxPayment;
                if (tmp is object)
                {
                    tmp.Advance += value1;
                    tmp.Change += value2;
                    ((Control)tmp).MouseDown += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
        {
            get { return _sprITRUTxPayment_Sheet1; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRU140B;

        internal virtual System.Windows.Forms.TextBox txtITRU140B
        {
            get { return _txtITRU140B; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRU140B_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRU140B;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRU140B = value;
                tmp = _txtITRU140B;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label517;

        internal virtual System.Windows.Forms.Label Label517
        {
            get { return _Label517; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }

        private System.Windows.Forms.Label _Label518;

        internal virtual System.Windows.Forms.Label Label518
        {
            get { return _Label518; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label518 = value;
            }
        }

        private System.Windows.Forms.Label _Label519;

        internal virtual System.Windows.Forms.Label Label519
        {
            get { return _Label519; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label519 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUTax140B;

        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUTax140B_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUTax140B;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUTax140B = value;
                tmp = _txtITRUTax140B;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRURegularSA;

        internal virtual System.Windows.Forms.TextBox txtITRURegularSA
        {
            get { return _txtITRURegularSA; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAmtPayable_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRURegularSA;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRURegularSA = value;
                tmp = _txtITRURegularSA;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRU234F;

        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get { return _txtITRU234F; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRU234F;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRU234F = value;
                tmp = _txtITRU234F;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRURefundIssue;

        internal virtual System.Windows.Forms.TextBox txtITRURefundIssue
        {
            get { return _txtITRURefundIssue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAmtPayable_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRURefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRURefundIssue = value;
                tmp = _txtITRURefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRURefundClaimed;

        internal virtual System.Windows.Forms.TextBox txtITRURefundClaimed
        {
            get { return _txtITRURefundClaimed; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAmtPayable_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRURefundClaimed;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRURefundClaimed = value;
                tmp = _txtITRURefundClaimed;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAmtPayableonLastValidRet;

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
        {
            get { return _txtITRUAmtPayableonLastValidRet; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAmtPayable_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAmtPayableonLastValidRet;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                tmp = _txtITRUAmtPayableonLastValidRet;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAmtPayable;

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
        {
            get { return _txtITRUAmtPayable; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAmtPayable_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAmtPayable;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAmtPayable = value;
                tmp = _txtITRUAmtPayable;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAddiTaxLia_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAddiTaxLia;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAddiTaxLia = value;
                tmp = _txtITRUAddiTaxLia;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAggTaxLiaRefundNotIssue;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                tmp = _txtITRUAggTaxLiaRefundNotIssue;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAggTaxLiaRefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                tmp = _txtITRUAggTaxLiaRefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label520;

        internal virtual System.Windows.Forms.Label Label520
        {
            get { return _Label520; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label520 = value;
            }
        }

        private System.Windows.Forms.Label _Label521;

        internal virtual System.Windows.Forms.Label Label521
        {
            get { return _Label521; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label521 = value;
            }
        }
    }
}

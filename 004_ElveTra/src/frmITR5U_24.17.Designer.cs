using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        internal virtual ComboBox cboITRUField139
        {
            get { return _cboITRUField139; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUField139 = value; }
        }

        internal virtual Label Label559
        {
            get { return _Label559; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label559 = value; }
        }

        internal virtual TextBox txtITRUAssesseeName
        {
            get { return _txtITRUAssesseeName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUAssesseeName = value; }
        }

        internal virtual Label Label560
        {
            get { return _Label560; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label560 = value; }
        }

        internal virtual Label Label561
        {
            get { return _Label561; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label561 = value; }
        }

        internal virtual Label Label562
        {
            get { return _Label562; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label562 = value; }
        }

        internal virtual Label Label563
        {
            get { return _Label563; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label563 = value; }
        }

        internal virtual ComboBox cboITRUpdatingInc
        {
            get { return _cboITRUpdatingInc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUpdatingInc = value; }
        }

        internal virtual Label Label564
        {
            get { return _Label564; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label564 = value; }
        }

        internal virtual ComboBox cboITRUfill139
        {
            get { return _cboITRUfill139; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUfill139 = value; }
        }

        internal virtual Label Label565
        {
            get { return _Label565; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label565 = value; }
        }

        internal virtual Label Label566
        {
            get { return _Label566; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label566 = value; }
        }

        internal virtual TextBox txtITRUAdhaarId
        {
            get { return _txtITRUAdhaarId; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUAdhaarId = value; }
        }

        internal virtual Label Label567
        {
            get { return _Label567; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label567 = value; }
        }

        internal virtual Label Label568
        {
            get { return _Label568; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label568 = value; }
        }

        internal virtual TextBox txtITRUAdhaarNo
        {
            get { return _txtITRUAdhaarNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUAdhaarNo = value; }
        }

        internal virtual MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAck_TextChanged;
                if (_mskITRUDate != null)
                    _mskITRUDate.TextChanged -= handler;
                _mskITRUDate = value;
                if (_mskITRUDate != null)
                    _mskITRUDate.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUAck
        {
            get { return _txtITRUAck; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAck_TextChanged;
                if (_txtITRUAck != null)
                    _txtITRUAck.TextChanged -= handler;
                _txtITRUAck = value;
                if (_txtITRUAck != null)
                    _txtITRUAck.TextChanged += handler;
            }
        }

        internal virtual Label Label569
        {
            get { return _Label569; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label569 = value; }
        }

        internal virtual Label Label570
        {
            get { return _Label570; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label570 = value; }
        }

        internal virtual Label Label571
        {
            get { return _Label571; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label571 = value; }
        }

        internal virtual Label Label572
        {
            get { return _Label572; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label572 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get { return _sprITRUTxPayment2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment2_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment2_Change);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprITRUTxPayment2_MouseDown);
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance -= advanceHandler;
                    _sprITRUTxPayment2.Change -= changeHandler;
                    ((Control)_sprITRUTxPayment2).MouseDown -= mouseDownHandler;
                }
                _sprITRUTxPayment2 = value;
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance += advanceHandler;
                    _sprITRUTxPayment2.Change += changeHandler;
                    ((Control)_sprITRUTxPayment2).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get { return _sprITRUTxPayment2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITRUTxPayment2_Sheet1 = value; }
        }

        internal virtual TextBox txtITRU140B2
        {
            get { return _txtITRU140B2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRU140B2 = value; }
        }

        internal virtual TextBox txtITRURelifamt
        {
            get { return _txtITRURelifamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRURelifamt = value; }
        }

        internal virtual Label Label573
        {
            get { return _Label573; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label573 = value; }
        }

        internal virtual Label Label574
        {
            get { return _Label574; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label574 = value; }
        }

        internal virtual Label Label575
        {
            get { return _Label575; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label575 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get { return _sprITRUTxPayment; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment_Change);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprITRUTxPayment_MouseDown);
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance -= advanceHandler;
                    _sprITRUTxPayment.Change -= changeHandler;
                    ((Control)_sprITRUTxPayment).MouseDown -= mouseDownHandler;
                }
                _sprITRUTxPayment = value;
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance += advanceHandler;
                    _sprITRUTxPayment.Change += changeHandler;
                    ((Control)_sprITRUTxPayment).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
        {
            get { return _sprITRUTxPayment_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITRUTxPayment_Sheet1 = value; }
        }

        internal virtual TextBox txtITRU140B
        {
            get { return _txtITRU140B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRU140B_TextChanged;
                if (_txtITRU140B != null)
                    _txtITRU140B.TextChanged -= handler;
                _txtITRU140B = value;
                if (_txtITRU140B != null)
                    _txtITRU140B.TextChanged += handler;
            }
        }

        internal virtual Label Label576
        {
            get { return _Label576; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label576 = value; }
        }

        internal virtual Label Label577
        {
            get { return _Label577; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label577 = value; }
        }

        internal virtual Label Label578
        {
            get { return _Label578; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label578 = value; }
        }

        internal virtual TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUTax140B_TextChanged;
                if (_txtITRUTax140B != null)
                    _txtITRUTax140B.TextChanged -= handler;
                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                    _txtITRUTax140B.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRURegularSA
        {
            get { return _txtITRURegularSA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRURegularSA != null)
                    _txtITRURegularSA.TextChanged -= handler;
                _txtITRURegularSA = value;
                if (_txtITRURegularSA != null)
                    _txtITRURegularSA.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRU234F
        {
            get { return _txtITRU234F; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRU234F != null)
                    _txtITRU234F.TextChanged -= handler;
                _txtITRU234F = value;
                if (_txtITRU234F != null)
                    _txtITRU234F.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRURefundIssue
        {
            get { return _txtITRURefundIssue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRURefundIssue != null)
                    _txtITRURefundIssue.TextChanged -= handler;
                _txtITRURefundIssue = value;
                if (_txtITRURefundIssue != null)
                    _txtITRURefundIssue.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRURefundClaimed
        {
            get { return _txtITRURefundClaimed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRURefundClaimed != null)
                    _txtITRURefundClaimed.TextChanged -= handler;
                _txtITRURefundClaimed = value;
                if (_txtITRURefundClaimed != null)
                    _txtITRURefundClaimed.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUAmtPayableonLastValidRet
        {
            get { return _txtITRUAmtPayableonLastValidRet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtPayableonLastValidRet != null)
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= handler;
                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                    _txtITRUAmtPayableonLastValidRet.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUAmtPayable
        {
            get { return _txtITRUAmtPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtPayable != null)
                    _txtITRUAmtPayable.TextChanged -= handler;
                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                    _txtITRUAmtPayable.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTaxDue = value; }
        }

        internal virtual TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUNetAmtPayable = value; }
        }

        internal virtual TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAddiTaxLia_TextChanged;
                if (_txtITRUAddiTaxLia != null)
                    _txtITRUAddiTaxLia.TextChanged -= handler;
                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                    _txtITRUAddiTaxLia.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= handler;
                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggTaxLiaRefundNotIssue_TextChanged;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= handler;
                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += handler;
            }
        }

        internal virtual Label Label579
        {
            get { return _Label579; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label579 = value; }
        }

        internal virtual Label Label580
        {
            get { return _Label580; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label580 = value; }
        }

        internal virtual Label Label581
        {
            get { return _Label581; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label581 = value; }
        }

        internal virtual Label Label582
        {
            get { return _Label582; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label582 = value; }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUtotInconLastValidRet = value; }
        }

        internal virtual Label Label583
        {
            get { return _Label583; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label583 = value; }
        }

        internal virtual TextBox txtITRUTotHead
        {
            get { return _txtITRUTotHead; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUTotHead_TextChanged;
                if (_txtITRUTotHead != null)
                    _txtITRUTotHead.TextChanged -= handler;
                _txtITRUTotHead = value;
                if (_txtITRUTotHead != null)
                    _txtITRUTotHead.TextChanged += handler;
            }
        }

        internal virtual Label Label584
        {
            get { return _Label584; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label584 = value; }
        }

        internal virtual Label Label585
        {
            get { return _Label585; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label585 = value; }
        }

        internal virtual TextBox txtITRUCG
        {
            get { return _txtITRUCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUCG != null)
                    _txtITRUCG.TextChanged -= handler;
                _txtITRUCG = value;
                if (_txtITRUCG != null)
                    _txtITRUCG.TextChanged += handler;
            }
        }

        internal virtual Label Label586
        {
            get { return _Label586; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label586 = value; }
        }
    }
}

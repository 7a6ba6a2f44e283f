namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR1U_25 : Form
    {
        internal virtual Label Label133
        {
            get { return _Label133; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label133 = value; }
        }

        internal virtual Label Label134
        {
            get { return _Label134; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label134 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get { return _sprITRUTxPayment2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprITRUTxPayment2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprITRUTxPayment2_Change;
                MouseEventHandler mouseDownHandler = sprITRUTxPayment2_MouseDown;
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

        internal virtual Label Label173
        {
            get { return _Label173; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label173 = value; }
        }

        internal virtual Label Label174
        {
            get { return _Label174; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label174 = value; }
        }

        internal virtual Label Label175
        {
            get { return _Label175; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label175 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get { return _sprITRUTxPayment; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprITRUTxPayment_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprITRUTxPayment_Change;
                MouseEventHandler mouseDownHandler = sprITRUTxPayment_MouseDown;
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
                {
                    _txtITRU140B.TextChanged -= handler;
                }
                _txtITRU140B = value;
                if (_txtITRU140B != null)
                {
                    _txtITRU140B.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label176
        {
            get { return _Label176; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label176 = value; }
        }

        internal virtual Label Label140
        {
            get { return _Label140; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label140 = value; }
        }

        internal virtual TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUTax140B_TextChanged;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= handler;
                }
                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += handler;
                }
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
                {
                    _txtITRURegularSA.TextChanged -= handler;
                }
                _txtITRURegularSA = value;
                if (_txtITRURegularSA != null)
                {
                    _txtITRURegularSA.TextChanged += handler;
                }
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
                {
                    _txtITRU234F.TextChanged -= handler;
                }
                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += handler;
                }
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
                {
                    _txtITRURefundIssue.TextChanged -= handler;
                }
                _txtITRURefundIssue = value;
                if (_txtITRURefundIssue != null)
                {
                    _txtITRURefundIssue.TextChanged += handler;
                }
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
                {
                    _txtITRURefundClaimed.TextChanged -= handler;
                }
                _txtITRURefundClaimed = value;
                if (_txtITRURefundClaimed != null)
                {
                    _txtITRURefundClaimed.TextChanged += handler;
                }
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
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= handler;
                }
                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += handler;
                }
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
                {
                    _txtITRUAmtPayable.TextChanged -= handler;
                }
                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged += handler;
                }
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
                {
                    _txtITRUAddiTaxLia.TextChanged -= handler;
                }
                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += handler;
                }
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
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= handler;
                }
                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += handler;
                }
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
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= handler;
                }
                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label143
        {
            get { return _Label143; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label143 = value; }
        }

        internal virtual Label Label144
        {
            get { return _Label144; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label144 = value; }
        }

        internal virtual Label Label145
        {
            get { return _Label145; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label145 = value; }
        }

        internal virtual Label Label146
        {
            get { return _Label146; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label146 = value; }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUtotInconLastValidRet = value; }
        }

        internal virtual Label Label147
        {
            get { return _Label147; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label147 = value; }
        }

        internal virtual TextBox txtITRUTotHead
        {
            get { return _txtITRUTotHead; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUTotHead_TextChanged;
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged -= handler;
                }
                _txtITRUTotHead = value;
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label148
        {
            get { return _Label148; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label148 = value; }
        }

        internal virtual Label Label149
        {
            get { return _Label149; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label149 = value; }
        }

        internal virtual TextBox txtITRUCG
        {
            get { return _txtITRUCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged -= handler;
                }
                _txtITRUCG = value;
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label150
        {
            get { return _Label150; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label150 = value; }
        }

        internal virtual TextBox txtITRUHP
        {
            get { return _txtITRUHP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged -= handler;
                }
                _txtITRUHP = value;
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label151
        {
            get { return _Label151; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label151 = value; }
        }

        internal virtual TextBox txtITRUOS
        {
            get { return _txtITRUOS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged -= handler;
                }
                _txtITRUOS = value;
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label152
        {
            get { return _Label152; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label152 = value; }
        }

        internal virtual Label Label153
        {
            get { return _Label153; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label153 = value; }
        }

        internal virtual Label Label154
        {
            get { return _Label154; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label154 = value; }
        }

        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTotIncPartBTI = value; }
        }

        internal virtual TextBox txtITRUBP
        {
            get { return _txtITRUBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged -= handler;
                }
                _txtITRUBP = value;
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label135
        {
            get { return _Label135; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label135 = value; }
        }

        internal virtual Label Label156
        {
            get { return _Label156; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label156 = value; }
        }

        internal virtual TextBox txtITRUAmtRefundable
        {
            get { return _txtITRUAmtRefundable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged -= handler;
                }
                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtITRUSal
        {
            get { return _txtITRUSal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged -= handler;
                }
                _txtITRUSal = value;
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label157
        {
            get { return _Label157; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label157 = value; }
        }

        internal virtual Label Label159
        {
            get { return _Label159; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label159 = value; }
        }

        internal virtual Label Label160
        {
            get { return _Label160; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label160 = value; }
        }

        internal virtual Label Label161
        {
            get { return _Label161; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label161 = value; }
        }

        internal virtual Label Label162
        {
            get { return _Label162; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label162 = value; }
        }

        internal virtual Label Label163
        {
            get { return _Label163; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label163 = value; }
        }

        internal virtual Label Label164
        {
            get { return _Label164; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label164 = value; }
        }
    }

}

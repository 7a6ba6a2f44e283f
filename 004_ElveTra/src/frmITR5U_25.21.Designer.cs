using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        #region Methods
        internal virtual System.Windows.Forms.Label Label592
        {
            get { return _Label592; }
            set { _Label592 = value; }
        }

        internal virtual System.Windows.Forms.Label Label593
        {
            get { return _Label593; }
            set { _Label593 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId
        {
            get { return _txtITRUAdhaarId; }
            set { _txtITRUAdhaarId = value; }
        }

        internal virtual System.Windows.Forms.Label Label594
        {
            get { return _Label594; }
            set { _Label594 = value; }
        }

        internal virtual System.Windows.Forms.Label Label595
        {
            get { return _Label595; }
            set { _Label595 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo
        {
            get { return _txtITRUAdhaarNo; }
            set { _txtITRUAdhaarNo = value; }
        }

        internal virtual MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }
            set
            {
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
                }

                _mskITRUDate = value;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get { return _txtITRUAck; }
            set
            {
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                _txtITRUAck = value;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label596
        {
            get { return _Label596; }
            set { _Label596 = value; }
        }

        internal virtual System.Windows.Forms.Label Label597
        {
            get { return _Label597; }
            set { _Label597 = value; }
        }

        internal virtual System.Windows.Forms.Label Label598
        {
            get { return _Label598; }
            set { _Label598 = value; }
        }

        internal virtual System.Windows.Forms.Label Label599
        {
            get { return _Label599; }
            set { _Label599 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get { return _sprITRUTxPayment2; }
            set
            {
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance -= sprITRUTxPayment2_Advance;
                    _sprITRUTxPayment2.Change -= sprITRUTxPayment2_Change;
                    _sprITRUTxPayment2.MouseDown -= sprITRUTxPayment2_MouseDown;
                }

                _sprITRUTxPayment2 = value;
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance += sprITRUTxPayment2_Advance;
                    _sprITRUTxPayment2.Change += sprITRUTxPayment2_Change;
                    _sprITRUTxPayment2.MouseDown += sprITRUTxPayment2_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get { return _sprITRUTxPayment2_Sheet1; }
            set { _sprITRUTxPayment2_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU140B2
        {
            get { return _txtITRU140B2; }
            set { _txtITRU140B2 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRURelifamt
        {
            get { return _txtITRURelifamt; }
            set { _txtITRURelifamt = value; }
        }

        internal virtual System.Windows.Forms.Label Label600
        {
            get { return _Label600; }
            set { _Label600 = value; }
        }

        internal virtual System.Windows.Forms.Label Label601
        {
            get { return _Label601; }
            set { _Label601 = value; }
        }

        internal virtual System.Windows.Forms.Label Label602
        {
            get { return _Label602; }
            set { _Label602 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get { return _sprITRUTxPayment; }
            set
            {
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance -= sprITRUTxPayment_Advance;
                    _sprITRUTxPayment.Change -= sprITRUTxPayment_Change;
                    _sprITRUTxPayment.MouseDown -= sprITRUTxPayment_MouseDown;
                }

                _sprITRUTxPayment = value;
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance += sprITRUTxPayment_Advance;
                    _sprITRUTxPayment.Change += sprITRUTxPayment_Change;
                    _sprITRUTxPayment.MouseDown += sprITRUTxPayment_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
        {
            get { return _sprITRUTxPayment_Sheet1; }
            set { _sprITRUTxPayment_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU140B
        {
            get { return _txtITRU140B; }
            set
            {
                if (_txtITRU140B != null)
                {
                    _txtITRU140B.TextChanged -= txtITRU140B_TextChanged;
                }

                _txtITRU140B = value;
                if (_txtITRU140B != null)
                {
                    _txtITRU140B.TextChanged += txtITRU140B_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label603
        {
            get { return _Label603; }
            set { _Label603 = value; }
        }

        internal virtual System.Windows.Forms.Label Label604
        {
            get { return _Label604; }
            set { _Label604 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            set
            {
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRURegularSA
        {
            get { return _txtITRURegularSA; }
            set
            {
                if (_txtITRURegularSA != null)
                {
                    _txtITRURegularSA.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRURegularSA = value;
                if (_txtITRURegularSA != null)
                {
                    _txtITRURegularSA.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get { return _txtITRU234F; }
            set
            {
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRURefundIssue
        {
            get { return _txtITRURefundIssue; }
            set
            {
                if (_txtITRURefundIssue != null)
                {
                    _txtITRURefundIssue.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRURefundIssue = value;
                if (_txtITRURefundIssue != null)
                {
                    _txtITRURefundIssue.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRURefundClaimed
        {
            get { return _txtITRURefundClaimed; }
            set
            {
                if (_txtITRURefundClaimed != null)
                {
                    _txtITRURefundClaimed.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRURefundClaimed = value;
                if (_txtITRURefundClaimed != null)
                {
                    _txtITRURefundClaimed.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
        {
            get { return _txtITRUAmtPayableonLastValidRet; }
            set
            {
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
        {
            get { return _txtITRUAmtPayable; }
            set
            {
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }
            set { _txtITRUTaxDue = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }
            set { _txtITRUNetAmtPayable = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }
            set
            {
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label606
        {
            get { return _Label606; }
            set { _Label606 = value; }
        }

        internal virtual System.Windows.Forms.Label Label607
        {
            get { return _Label607; }
            set { _Label607 = value; }
        }

        internal virtual System.Windows.Forms.Label Label608
        {
            get { return _Label608; }
            set { _Label608 = value; }
        }

        internal virtual System.Windows.Forms.Label Label609
        {
            get { return _Label609; }
            set { _Label609 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            set { _txtITRUtotInconLastValidRet = value; }
        }

        internal virtual System.Windows.Forms.Label Label610
        {
            get { return _Label610; }
            set { _Label610 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUTotHead
        {
            get { return _txtITRUTotHead; }
            set
            {
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged -= txtITRUTotHead_TextChanged;
                }

                _txtITRUTotHead = value;
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged += txtITRUTotHead_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label611
        {
            get { return _Label611; }
            set { _Label611 = value; }
        }

        internal virtual System.Windows.Forms.Label Label612
        {
            get { return _Label612; }
            set { _Label612 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUCG
        {
            get { return _txtITRUCG; }
            set
            {
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUCG = value;
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label613
        {
            get { return _Label613; }
            set { _Label613 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUHP
        {
            get { return _txtITRUHP; }
            set
            {
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUHP = value;
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label614
        {
            get { return _Label614; }
            set { _Label614 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUOS
        {
            get { return _txtITRUOS; }
            set
            {
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUOS = value;
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label615
        {
            get { return _Label615; }
            set { _Label615 = value; }
        }

        internal virtual System.Windows.Forms.Label Label616
        {
            get { return _Label616; }
            set { _Label616 = value; }
        }

        internal virtual System.Windows.Forms.Label Label617
        {
            get { return _Label617; }
            set { _Label617 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            set { _txtITRUTotIncPartBTI = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUBP
        {
            get { return _txtITRUBP; }
            set
            {
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUBP = value;
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label618
        {
            get { return _Label618; }
            set { _Label618 = value; }
        }
        #endregion
    }
}

using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_24 : System.Windows.Forms.Form
    {

        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }

            set
            {
                _Label195 = value;
            }
        }

        internal virtual Label Label196
        {
            get
            {
                return _Label196;
            }

            set
            {
                _Label196 = value;
            }
        }

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }

            set
            {
                _Label197 = value;
            }
        }

        internal virtual Label Label198
        {
            get
            {
                return _Label198;
            }

            set
            {
                _Label198 = value;
            }
        }

        internal virtual ComboBox cboITRUpdatingInc

        {
            get
            {
                return _cboITRUpdatingInc;
            }

            set
            {
                _cboITRUpdatingInc = value;
            }
        }


        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }

            set
            {
                _Label199 = value;
            }
        }

        internal virtual ComboBox cboITRUfill139
        {
            get
            {
                return _cboITRUfill139;
            }

            set
            {
                _cboITRUfill139 = value;
            }
        }

        internal virtual Label Label200
        {
            get
            {
                return _Label200;
            }

            set
            {
                _Label200 = value;
            }
        }

        internal virtual Label Label201
        {
            get
            {
                return _Label201;
            }

            set
            {
                _Label201 = value;
            }
        }

        internal virtual TextBox txtITRUAdhaarId
        {
            get
            {
                return _txtITRUAdhaarId;
            }

            set
            {
                _txtITRUAdhaarId = value;
            }
        }

        internal virtual Label Label202
        {
            get
            {
                return _Label202;
            }

            set
            {
                _Label202 = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }

            set
            {
                _Label203 = value;
            }
        }

        internal virtual TextBox txtITRUAdhaarNo
        {
            get
            {
                return _txtITRUAdhaarNo;
            }

            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        internal virtual MaskedTextBox mskITRUDate
        {
            get
            {
                return _mskITRUDate;
            }

            set
            {
                EventHandler eventHandler = txtITRUAck_TextChanged;
                var withEventsField_mskITRUDate = _mskITRUDate;
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged -= eventHandler;
                }
                _mskITRUDate = value;
                withEventsField_mskITRUDate = _mskITRUDate;
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUAck
        {
            get
            {
                return _txtITRUAck;
            }

            set
            {
                EventHandler eventHandler = txtITRUAck_TextChanged;
                var withEventsField_txtITRUAck = _txtITRUAck;
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged -= eventHandler;
                }
                _txtITRUAck = value;
                withEventsField_txtITRUAck = _txtITRUAck;
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label204
        {
            get
            {
                return _Label204;
            }

            set
            {
                _Label204 = value;
            }
        }

        internal virtual Label Label205
        {
            get
            {
                return _Label205;
            }

            set
            {
                _Label205 = value;
            }
        }

        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get
            {
                return _sprITRUTxPayment2;
            }

            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprITRUTxPayment2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = sprITRUTxPayment2_Change;
                MouseEventHandler eventHandler2 = sprITRUTxPayment2_MouseDown;
                var withEventsField_sprITRUTxPayment2 = _sprITRUTxPayment2;
                if (withEventsField_sprITRUTxPayment2 != null)
                {
                    withEventsField_sprITRUTxPayment2.Advance -= eventHandler;
                    withEventsField_sprITRUTxPayment2.Change -= eventHandler1;
                    withEventsField_sprITRUTxPayment2.MouseDown -= eventHandler2;
                }
                _sprITRUTxPayment2 = value;
                withEventsField_sprITRUTxPayment2 = _sprITRUTxPayment2;
                if (withEventsField_sprITRUTxPayment2 != null)
                {
                    withEventsField_sprITRUTxPayment2.Advance += eventHandler;
                    withEventsField_sprITRUTxPayment2.Change += eventHandler1;
                    withEventsField_sprITRUTxPayment2.MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get
            {
                return _sprITRUTxPayment2_Sheet1;
            }

            set
            {
                _sprITRUTxPayment2_Sheet1 = value;
            }
        }

        internal virtual TextBox txtITRU140B2
        {
            get
            {
                return _txtITRU140B2;
            }

            set
            {
                _txtITRU140B2 = value;
            }
        }

        internal virtual TextBox txtITRURelifamt
        {
            get
            {
                return _txtITRURelifamt;
            }

            set
            {
                _txtITRURelifamt = value;
            }
        }

        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }

            set
            {
                _Label206 = value;
            }
        }

        internal virtual Label Label207
        {
            get
            {
                return _Label207;
            }

            set
            {
                _Label207 = value;
            }
        }

        internal virtual Label Label208
        {
            get
            {
                return _Label208;
            }

            set
            {
                _Label208 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get
            {
                return _sprITRUTxPayment;
            }

            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprITRUTxPayment_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = sprITRUTxPayment_Change;
                MouseEventHandler eventHandler2 = sprITRUTxPayment_MouseDown;
                var withEventsField_sprITRUTxPayment = _sprITRUTxPayment;
                if (withEventsField_sprITRUTxPayment != null)
                {
                    withEventsField_sprITRUTxPayment.Advance -= eventHandler;
                    withEventsField_sprITRUTxPayment.Change -= eventHandler1;
                    withEventsField_sprITRUTxPayment.MouseDown -= eventHandler2;
                }
                _sprITRUTxPayment = value;
                withEventsField_sprITRUTxPayment = _sprITRUTxPayment;
                if (withEventsField_sprITRUTxPayment != null)
                {
                    withEventsField_sprITRUTxPayment.Advance += eventHandler;
                    withEventsField_sprITRUTxPayment.Change += eventHandler1;
                    withEventsField_sprITRUTxPayment.MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
        {
            get
            {
                return _sprITRUTxPayment_Sheet1;
            }

            set
            {
                _sprITRUTxPayment_Sheet1 = value;
            }
        }

        internal virtual TextBox txtITRU140B
        {
            get
            {
                return _txtITRU140B;
            }

            set
            {
                EventHandler eventHandler = txtITRU140B_TextChanged;
                var withEventsField_txtITRU140B = _txtITRU140B;
                if (withEventsField_txtITRU140B != null)
                {
                    withEventsField_txtITRU140B.TextChanged -= eventHandler;
                }
                _txtITRU140B = value;
                withEventsField_txtITRU140B = _txtITRU140B;
                if (withEventsField_txtITRU140B != null)
                {
                    withEventsField_txtITRU140B.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label209
        {
            get
            {
                return _Label209;
            }

            set
            {
                _Label209 = value;
            }
        }

        internal virtual Label Label210
        {
            get
            {
                return _Label210;
            }

            set
            {
                _Label210 = value;
            }
        }

        internal virtual Label Label211
        {
            get
            {
                return _Label211;
            }

            set
            {
                _Label211 = value;
            }
        }

        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }

            set
            {
                EventHandler eventHandler = txtITRUTax140B_TextChanged;
                var withEventsField_txtITRUTax140B = _txtITRUTax140B;
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged -= eventHandler;
                }
                _txtITRUTax140B = value;
                withEventsField_txtITRUTax140B = _txtITRUTax140B;
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRURegularSA
        {
            get
            {
                return _txtITRURegularSA;
            }

            set
            {
                EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
                var withEventsField_txtITRURegularSA = _txtITRURegularSA;
                if (withEventsField_txtITRURegularSA != null)
                {
                    withEventsField_txtITRURegularSA.TextChanged -= eventHandler;
                }
                _txtITRURegularSA = value;
                withEventsField_txtITRURegularSA = _txtITRURegularSA;
                if (withEventsField_txtITRURegularSA != null)
                {
                    withEventsField_txtITRURegularSA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }

            set
            {
                EventHandler eventHandler = txtAggTaxLiaRefundNotIssue_TextChanged;
                var withEventsField_txtITRU234F = _txtITRU234F;
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged -= eventHandler;
                }
                _txtITRU234F = value;
                withEventsField_txtITRU234F = _txtITRU234F;
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRURefundIssue
        {
            get
            {
                return _txtITRURefundIssue;
            }

            set
            {
                EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
                var withEventsField_txtITRURefundIssue = _txtITRURefundIssue;
                if (withEventsField_txtITRURefundIssue != null)
                {
                    withEventsField_txtITRURefundIssue.TextChanged -= eventHandler;
                }
                _txtITRURefundIssue = value;
                withEventsField_txtITRURefundIssue = _txtITRURefundIssue;
                if (withEventsField_txtITRURefundIssue != null)
                {
                    withEventsField_txtITRURefundIssue.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRURefundClaimed
        {
            get
            {
                return _txtITRURefundClaimed;
            }

            set
            {
                EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
                var withEventsField_txtITRURefundClaimed = _txtITRURefundClaimed;
                if (withEventsField_txtITRURefundClaimed != null)
                {
                    withEventsField_txtITRURefundClaimed.TextChanged -= eventHandler;
                }
                _txtITRURefundClaimed = value;
                withEventsField_txtITRURefundClaimed = _txtITRURefundClaimed;
                if (withEventsField_txtITRURefundClaimed != null)
                {
                    withEventsField_txtITRURefundClaimed.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }

            set
            {
                EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
                var withEventsField_txtITRUAmtPayableonLastValidRet = _txtITRUAmtPayableonLastValidRet;
                if (withEventsField_txtITRUAmtPayableonLastValidRet != null)
                {
                    withEventsField_txtITRUAmtPayableonLastValidRet.TextChanged -= eventHandler;
                }
                _txtITRUAmtPayableonLastValidRet = value;
                withEventsField_txtITRUAmtPayableonLastValidRet = _txtITRUAmtPayableonLastValidRet;
                if (withEventsField_txtITRUAmtPayableonLastValidRet != null)
                {
                    withEventsField_txtITRUAmtPayableonLastValidRet.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }

            set
            {
                EventHandler eventHandler = txtITRUAmtPayable_TextChanged;
                var withEventsField_txtITRUAmtPayable = _txtITRUAmtPayable;
                if (withEventsField_txtITRUAmtPayable != null)
                {
                    withEventsField_txtITRUAmtPayable.TextChanged -= eventHandler;
                }
                _txtITRUAmtPayable = value;
                withEventsField_txtITRUAmtPayable = _txtITRUAmtPayable;
                if (withEventsField_txtITRUAmtPayable != null)
                {
                    withEventsField_txtITRUAmtPayable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            set
            {
                _txtITRUTaxDue = value;
            }
        }

        internal virtual TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            set
            {
                EventHandler eventHandler = txtITRUAddiTaxLia_TextChanged;
                var withEventsField_txtITRUAddiTaxLia = _txtITRUAddiTaxLia;
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged -= eventHandler;
                }
                _txtITRUAddiTaxLia = value;
                withEventsField_txtITRUAddiTaxLia = _txtITRUAddiTaxLia;
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            set
            {
                EventHandler eventHandler = txtAggTaxLiaRefundNotIssue_TextChanged;
                var withEventsField_txtITRUAggTaxLiaRefundNotIssue = _txtITRUAggTaxLiaRefundNotIssue;
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged -= eventHandler;
                }
                _txtITRUAggTaxLiaRefundNotIssue = value;
                withEventsField_txtITRUAggTaxLiaRefundNotIssue = _txtITRUAggTaxLiaRefundNotIssue;
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            set
            {
                EventHandler eventHandler = txtAggTaxLiaRefundNotIssue_TextChanged;
                var withEventsField_txtITRUAggTaxLiaRefundIssue = _txtITRUAggTaxLiaRefundIssue;
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged -= eventHandler;
                }
                _txtITRUAggTaxLiaRefundIssue = value;
                withEventsField_txtITRUAggTaxLiaRefundIssue = _txtITRUAggTaxLiaRefundIssue;
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label212
        {
            get
            {
                return _Label212;
            }

            set
            {
                _Label212 = value;
            }
        }

        internal virtual Label Label213
        {
            get
            {
                return _Label213;
            }

            set
            {
                _Label213 = value;
            }
        }

        internal virtual Label Label214
        {
            get
            {
                return _Label214;
            }

            set
            {
                _Label214 = value;
            }
        }

        internal virtual Label Label215
        {
            get
            {
                return _Label215;
            }

            set
            {
                _Label215 = value;
            }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        internal virtual Label Label216
        {
            get
            {
                return _Label216;
            }

            set
            {
                _Label216 = value;
            }
        }

        internal virtual TextBox txtITRUTotHead
        {
            get
            {
                return _txtITRUTotHead;
            }

            set
            {
                EventHandler eventHandler = txtITRUTotHead_TextChanged;
                var withEventsField_txtITRUTotHead = _txtITRUTotHead;
                if (withEventsField_txtITRUTotHead != null)
                {
                    withEventsField_txtITRUTotHead.TextChanged -= eventHandler;
                }
                _txtITRUTotHead = value;
                withEventsField_txtITRUTotHead = _txtITRUTotHead;
                if (withEventsField_txtITRUTotHead != null)
                {
                    withEventsField_txtITRUTotHead.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label217
        {
            get
            {
                return _Label217;
            }

            set
            {
                _Label217 = value;
            }
        }

        internal virtual Label Label218
        {
            get
            {
                return _Label218;
            }

            set
            {
                _Label218 = value;
            }
        }

        internal virtual TextBox txtITRUCG
        {
            get
            {
                return _txtITRUCG;
            }

            set
            {
                EventHandler eventHandler = txtITRUSal_TextChanged;
                var withEventsField_txtITRUCG = _txtITRUCG;
                if (withEventsField_txtITRUCG != null)
                {
                    withEventsField_txtITRUCG.TextChanged -= eventHandler;
                }
                _txtITRUCG = value;
                withEventsField_txtITRUCG = _txtITRUCG;
                if (withEventsField_txtITRUCG != null)
                {
                    withEventsField_txtITRUCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label219
        {
            get
            {
                return _Label219;
            }

            set
            {
                _Label219 = value;
            }
        }

        internal virtual TextBox txtITRUHP
        {
            get
            {
                return _txtITRUHP;
            }

            set
            {
                EventHandler eventHandler = txtITRUSal_TextChanged;
                var withEventsField_txtITRUHP = _txtITRUHP;
                if (withEventsField_txtITRUHP != null)
                {
                    withEventsField_txtITRUHP.TextChanged -= eventHandler;
                }
                _txtITRUHP = value;
                withEventsField_txtITRUHP = _txtITRUHP;
                if (withEventsField_txtITRUHP != null)
                {
                    withEventsField_txtITRUHP.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label220
        {
            get
            {
                return _Label220;
            }

            set
            {
                _Label220 = value;
            }
        }

        internal virtual TextBox txtITRUOS
        {
            get
            {
                return _txtITRUOS;
            }

            set
            {
                EventHandler eventHandler = txtITRUSal_TextChanged;
                var withEventsField_txtITRUOS = _txtITRUOS;
                if (withEventsField_txtITRUOS != null)
                {
                    withEventsField_txtITRUOS.TextChanged -= eventHandler;
                }
                _txtITRUOS = value;
                withEventsField_txtITRUOS = _txtITRUOS;
                if (withEventsField_txtITRUOS != null)
                {
                    withEventsField_txtITRUOS.TextChanged += eventHandler;
                }
            }
        }
    }
}

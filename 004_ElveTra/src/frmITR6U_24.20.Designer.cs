using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using ElvaTec;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        internal virtual TextBox txtITRU140B
        {
            get
            {
                return _txtITRU140B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label576
        {
            get
            {
                return _Label576;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label576 = value;
            }
        }

        internal virtual Label Label577
        {
            get
            {
                return _Label577;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label577 = value;
            }
        }

        internal virtual Label Label578
        {
            get
            {
                return _Label578;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label578 = value;
            }
        }

        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRURegularSA
        {
            get
            {
                return _txtITRURegularSA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRURefundIssue
        {
            get
            {
                return _txtITRURefundIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRURefundClaimed
        {
            get
            {
                return _txtITRURefundClaimed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label579
        {
            get
            {
                return _Label579;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label579 = value;
            }
        }

        internal virtual Label Label580
        {
            get
            {
                return _Label580;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label580 = value;
            }
        }

        internal virtual Label Label581
        {
            get
            {
                return _Label581;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label581 = value;
            }
        }

        internal virtual Label Label582
        {
            get
            {
                return _Label582;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label582 = value;
            }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        internal virtual Label Label583
        {
            get
            {
                return _Label583;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label583 = value;
            }
        }

        internal virtual TextBox txtITRUTotHead
        {
            get
            {
                return _txtITRUTotHead;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label584
        {
            get
            {
                return _Label584;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label584 = value;
            }
        }

        internal virtual Label Label585
        {
            get
            {
                return _Label585;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label585 = value;
            }
        }

        internal virtual TextBox txtITRUCG
        {
            get
            {
                return _txtITRUCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label586
        {
            get
            {
                return _Label586;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label586 = value;
            }
        }

        internal virtual TextBox txtITRUHP
        {
            get
            {
                return _txtITRUHP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label587
        {
            get
            {
                return _Label587;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label587 = value;
            }
        }

        internal virtual TextBox txtITRUOS
        {
            get
            {
                return _txtITRUOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label588
        {
            get
            {
                return _Label588;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label588 = value;
            }
        }

        internal virtual Label Label589
        {
            get
            {
                return _Label589;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label589 = value;
            }
        }

        internal virtual Label Label590
        {
            get
            {
                return _Label590;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label590 = value;
            }
        }

        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        internal virtual TextBox txtITRUBP
        {
            get
            {
                return _txtITRUBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label591
        {
            get
            {
                return _Label591;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label591 = value;
            }
        }

        internal virtual Label Label592
        {
            get
            {
                return _Label592;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label592 = value;
            }
        }

        internal virtual TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUSal
        {
            get
            {
                return _txtITRUSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUSal = value;
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual Label Label593
        {
            get
            {
                return _Label593;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label593 = value;
            }
        }

        internal virtual Label Label594
        {
            get
            {
                return _Label594;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label594 = value;
            }
        }

        internal virtual Label Label595
        {
            get
            {
                return _Label595;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label595 = value;
            }
        }

        internal virtual Label Label596
        {
            get
            {
                return _Label596;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label596 = value;
            }
        }

        internal virtual Label Label597
        {
            get
            {
                return _Label597;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label597 = value;
            }
        }

        internal virtual Label Label598
        {
            get
            {
                return _Label598;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label598 = value;
            }
        }

        internal virtual Label Label599
        {
            get
            {
                return _Label599;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label599 = value;
            }
        }

        internal virtual Label Label600
        {
            get
            {
                return _Label600;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label600 = value;
            }
        }

        internal virtual Label Label601
        {
            get
            {
                return _Label601;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label601 = value;
            }
        }

        internal virtual CheckBox chkPDF
        {
            get
            {
                return _chkPDF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
            }
        }

        internal virtual Label Label602
        {
            get
            {
                return _Label602;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label602 = value;
            }
        }

        internal virtual Label Label603
        {
            get
            {
                return _Label603;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label603 = value;
            }
        }

        internal virtual MaskedTextBox mskDate148
        {
            get
            {
                return _mskDate148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDate148 = value;
            }
        }

        internal virtual TextBox txtDINNo
        {
            get
            {
                return _txtDINNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDINNo != null)
                {
                    _txtDINNo.TextChanged -= txtDINNo_TextChanged;
                }

                _txtDINNo = value;
                if (_txtDINNo != null)
                {
                    _txtDINNo.TextChanged += txtDINNo_TextChanged;
                }
            }
        }

        internal virtual Label Label604
        {
            get
            {
                return _Label604;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label604 = value;
            }
        }

        #region Windows Form Designer Generated Code
        private void frmITR6_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            var CSUtilityObj = new clsReturnFile();
            CSUtilityObj.ReadFile((string)TPITRMod1.dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            
            if ((cboSec44ABabYesNo.Text ?? "") == "Yes")
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        private void frmITR6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
           
        }
        #endregion
    }
} // end of root namespace

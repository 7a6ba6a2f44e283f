using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc { get; set; }
        internal virtual System.Windows.Forms.Label Label544 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboITRUfill139 { get; set; }
        internal virtual System.Windows.Forms.Label Label545 { get; set; }
        internal virtual System.Windows.Forms.Label Label546 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId { get; set; }
        internal virtual System.Windows.Forms.Label Label547 { get; set; }
        internal virtual System.Windows.Forms.Label Label548 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo { get; set; }

        private System.Windows.Forms.MaskedTextBox withEventsField_mskITRUDate;
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
        {
            get
            {
                return withEventsField_mskITRUDate;
            }

            set
            {
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
                }

                withEventsField_mskITRUDate = value;
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAck;
        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get
            {
                return withEventsField_txtITRUAck;
            }

            set
            {
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                withEventsField_txtITRUAck = value;
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label549 { get; set; }
        internal virtual System.Windows.Forms.Label Label550 { get; set; }
        internal virtual System.Windows.Forms.Label Label551 { get; set; }
        internal virtual System.Windows.Forms.Label Label552 { get; set; }

        private FarPoint.Win.Spread.FpSpread withEventsField_sprITRUTxPayment2;
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get
            {
                return withEventsField_sprITRUTxPayment2;
            }

            set
            {
                if (withEventsField_sprITRUTxPayment2 != null)
                {
                    withEventsField_sprITRUTxPayment2.Advance -= sprITRUTxPayment2_Advance;
                    withEventsField_sprITRUTxPayment2.Change -= sprITRUTxPayment2_Change;
                    withEventsField_sprITRUTxPayment2.MouseDown -= sprITRUTxPayment2_MouseDown;
                }

                withEventsField_sprITRUTxPayment2 = value;
                if (withEventsField_sprITRUTxPayment2 != null)
                {
                    withEventsField_sprITRUTxPayment2.Advance += sprITRUTxPayment2_Advance;
                    withEventsField_sprITRUTxPayment2.Change += sprITRUTxPayment2_Change;
                    withEventsField_sprITRUTxPayment2.MouseDown += sprITRUTxPayment2_MouseDown;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtITRURelifamt { get; set; }
        internal virtual System.Windows.Forms.Label Label553 { get; set; }
        internal virtual System.Windows.Forms.Label Label554 { get; set; }
        internal virtual System.Windows.Forms.Label Label555 { get; set; }

        private FarPoint.Win.Spread.FpSpread withEventsField_sprITRUTxPayment;
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get
            {
                return withEventsField_sprITRUTxPayment;
            }

            set
            {
                if (withEventsField_sprITRUTxPayment != null)
                {
                    withEventsField_sprITRUTxPayment.Advance -= sprITRUTxPayment_Advance;
                    withEventsField_sprITRUTxPayment.Change -= sprITRUTxPayment_Change;
                    withEventsField_sprITRUTxPayment.MouseDown -= sprITRUTxPayment_MouseDown;
                }

                withEventsField_sprITRUTxPayment = value;
                if (withEventsField_sprITRUTxPayment != null)
                {
                    withEventsField_sprITRUTxPayment.Advance += sprITRUTxPayment_Advance;
                    withEventsField_sprITRUTxPayment.Change += sprITRUTxPayment_Change;
                    withEventsField_sprITRUTxPayment.MouseDown += sprITRUTxPayment_MouseDown;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRU140B;
        internal virtual System.Windows.Forms.TextBox txtITRU140B
        {
            get
            {
                return withEventsField_txtITRU140B;
            }

            set
            {
                if (withEventsField_txtITRU140B != null)
                {
                    withEventsField_txtITRU140B.TextChanged -= txtITRU140B_TextChanged;
                }

                withEventsField_txtITRU140B = value;
                if (withEventsField_txtITRU140B != null)
                {
                    withEventsField_txtITRU140B.TextChanged += txtITRU140B_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label556 { get; set; }
        internal virtual System.Windows.Forms.Label Label557 { get; set; }

        private System.Windows.Forms.TextBox withEventsField_txtITRUTax140B;
        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get
            {
                return withEventsField_txtITRUTax140B;
            }

            set
            {
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                withEventsField_txtITRUTax140B = value;
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRURegularSA;
        internal virtual System.Windows.Forms.TextBox txtITRURegularSA
        {
            get
            {
                return withEventsField_txtITRURegularSA;
            }

            set
            {
                if (withEventsField_txtITRURegularSA != null)
                {
                    withEventsField_txtITRURegularSA.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                withEventsField_txtITRURegularSA = value;
                if (withEventsField_txtITRURegularSA != null)
                {
                    withEventsField_txtITRURegularSA.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRU234F;
        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get
            {
                return withEventsField_txtITRU234F;
            }

            set
            {
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRU234F = value;
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRURefundIssue;
        internal virtual System.Windows.Forms.TextBox txtITRURefundIssue
        {
            get
            {
                return withEventsField_txtITRURefundIssue;
            }

            set
            {
                if (withEventsField_txtITRURefundIssue != null)
                {
                    withEventsField_txtITRURefundIssue.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                withEventsField_txtITRURefundIssue = value;
                if (withEventsField_txtITRURefundIssue != null)
                {
                    withEventsField_txtITRURefundIssue.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRURefundClaimed;
        internal virtual System.Windows.Forms.TextBox txtITRURefundClaimed
        {
            get
            {
                return withEventsField_txtITRURefundClaimed;
            }

            set
            {
                if (withEventsField_txtITRURefundClaimed != null)
                {
                    withEventsField_txtITRURefundClaimed.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                withEventsField_txtITRURefundClaimed = value;
                if (withEventsField_txtITRURefundClaimed != null)
                {
                    withEventsField_txtITRURefundClaimed.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAmtPayableonLastValidRet;
        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return withEventsField_txtITRUAmtPayableonLastValidRet;
            }

            set
            {
                if (withEventsField_txtITRUAmtPayableonLastValidRet != null)
                {
                    withEventsField_txtITRUAmtPayableonLastValidRet.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                withEventsField_txtITRUAmtPayableonLastValidRet = value;
                if (withEventsField_txtITRUAmtPayableonLastValidRet != null)
                {
                    withEventsField_txtITRUAmtPayableonLastValidRet.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAmtPayable;
        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
        {
            get
            {
                return withEventsField_txtITRUAmtPayable;
            }

            set
            {
                if (withEventsField_txtITRUAmtPayable != null)
                {
                    withEventsField_txtITRUAmtPayable.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                withEventsField_txtITRUAmtPayable = value;
                if (withEventsField_txtITRUAmtPayable != null)
                {
                    withEventsField_txtITRUAmtPayable.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAddiTaxLia;
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get
            {
                return withEventsField_txtITRUAddiTaxLia;
            }

            set
            {
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                withEventsField_txtITRUAddiTaxLia = value;
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundNotIssue;
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return withEventsField_txtITRUAggTaxLiaRefundNotIssue;
            }

            set
            {
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRUAggTaxLiaRefundNotIssue = value;
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundIssue;
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return withEventsField_txtITRUAggTaxLiaRefundIssue;
            }

            set
            {
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRUAggTaxLiaRefundIssue = value;
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label559 { get; set; }
        internal virtual System.Windows.Forms.Label Label560 { get; set; }
        internal virtual System.Windows.Forms.Label Label561 { get; set; }
        internal virtual System.Windows.Forms.Label Label562 { get; set; }
        internal virtual System.Windows.Forms.Label Label563 { get; set; }

        private System.Windows.Forms.TextBox withEventsField_txtITRUTotHead;
        internal virtual System.Windows.Forms.TextBox txtITRUTotHead
        {
            get
            {
                return withEventsField_txtITRUTotHead;
            }

            set
            {
                if (withEventsField_txtITRUTotHead != null)
                {
                    withEventsField_txtITRUTotHead.TextChanged -= txtITRUTotHead_TextChanged;
                }

                withEventsField_txtITRUTotHead = value;
                if (withEventsField_txtITRUTotHead != null)
                {
                    withEventsField_txtITRUTotHead.TextChanged += txtITRUTotHead_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label564 { get; set; }
        internal virtual System.Windows.Forms.Label Label565 { get; set; }

        private System.Windows.Forms.TextBox withEventsField_txtITRUCG;
        internal virtual System.Windows.Forms.TextBox txtITRUCG
        {
            get
            {
                return withEventsField_txtITRUCG;
            }

            set
            {
                if (withEventsField_txtITRUCG != null)
                {
                    withEventsField_txtITRUCG.TextChanged -= txtITRUSal_TextChanged;
                }

                withEventsField_txtITRUCG = value;
                if (withEventsField_txtITRUCG != null)
                {
                    withEventsField_txtITRUCG.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label566 { get; set; }

        private System.Windows.Forms.TextBox withEventsField_txtITRUHP;
        internal virtual System.Windows.Forms.TextBox txtITRUHP
        {
            get
            {
                return withEventsField_txtITRUHP;
            }

            set
            {
                if (withEventsField_txtITRUHP != null)
                {
                    withEventsField_txtITRUHP.TextChanged -= txtITRUSal_TextChanged;
                }

                withEventsField_txtITRUHP = value;
                if (withEventsField_txtITRUHP != null)
                {
                    withEventsField_txtITRUHP.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label567 { get; set; }

        private System.Windows.Forms.TextBox withEventsField_txtITRUOS;
        internal virtual System.Windows.Forms.TextBox txtITRUOS
        {
            get
            {
                return withEventsField_txtITRUOS;
            }

            set
            {
                if (withEventsField_txtITRUOS != null)
                {
                    withEventsField_txtITRUOS.TextChanged -= txtITRUSal_TextChanged;
                }

                withEventsField_txtITRUOS = value;
                if (withEventsField_txtITRUOS != null)
                {
                    withEventsField_txtITRUOS.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label568 { get; set; }
        internal virtual System.Windows.Forms.Label Label569 { get; set; }
        internal virtual System.Windows.Forms.Label Label570 { get; set; }
    }
}

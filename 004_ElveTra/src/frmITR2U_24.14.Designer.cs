using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR2U_24 : Form
{
    internal virtual Label Label491
    {
        [DebuggerNonUserCode]
        get => _Label491;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label491 = value;
    }

    internal virtual Label Label492
    {
        [DebuggerNonUserCode]
        get => _Label492;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label492 = value;
    }

    internal virtual TextBox txtITRUAdhaarNo
    {
        [DebuggerNonUserCode] get => _txtITRUAdhaarNo;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRUAdhaarNo = value;
    }

    internal virtual MaskedTextBox mskITRUDate
    {
        [DebuggerNonUserCode] get => _mskITRUDate;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAck_TextChanged;
            var mskITRUDate = _mskITRUDate;
            if (mskITRUDate is not null)
            {
                mskITRUDate.TextChanged -= value2;
            }

            _mskITRUDate = value;
            mskITRUDate = _mskITRUDate;
            if (mskITRUDate is not null)
            {
                mskITRUDate.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUAck
    {
        [DebuggerNonUserCode] get => _txtITRUAck;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAck_TextChanged;
            var txtITRUAck = _txtITRUAck;
            if (txtITRUAck is not null)
            {
                txtITRUAck.TextChanged -= value2;
            }

            _txtITRUAck = value;
            txtITRUAck = _txtITRUAck;
            if (txtITRUAck is not null)
            {
                txtITRUAck.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label493
    {
        [DebuggerNonUserCode]
        get => _Label493;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label493 = value;
    }

    internal virtual Label Label494
    {
        [DebuggerNonUserCode]
        get => _Label494;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label494 = value;
    }

    internal virtual Label Label495
    {
        [DebuggerNonUserCode]
        get => _Label495;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label495 = value;
    }

    internal virtual Label Label496
    {
        [DebuggerNonUserCode]
        get => _Label496;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label496 = value;
    }

    internal virtual FpSpread sprITRUTxPayment2
    {
        [DebuggerNonUserCode] get => _sprITRUTxPayment2;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprITRUTxPayment2_Advance;
            ChangeEventHandler value3 = sprITRUTxPayment2_Change;
            MouseEventHandler value4 = sprITRUTxPayment2_MouseDown;
            var sprITRUTxPayment = _sprITRUTxPayment2;
            if (sprITRUTxPayment is not null)
            {
                sprITRUTxPayment.Advance -= value2;
                sprITRUTxPayment.Change -= value3;
                sprITRUTxPayment.MouseDown -= value4;
            }

            _sprITRUTxPayment2 = value;
            sprITRUTxPayment = _sprITRUTxPayment2;
            if (sprITRUTxPayment is not null)
            {
                sprITRUTxPayment.Advance += value2;
                sprITRUTxPayment.Change += value3;
                sprITRUTxPayment.MouseDown += value4;
            }
        }
    }

    internal virtual SheetView sprITRUTxPayment2_Sheet1
    {
        [DebuggerNonUserCode] get => _sprITRUTxPayment2_Sheet1;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprITRUTxPayment2_Sheet1 = value;
    }

    internal virtual TextBox txtITRU140B2
    {
        [DebuggerNonUserCode] get => _txtITRU140B2;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRU140B2 = value;
    }

    internal virtual TextBox txtITRURelifamt
    {
        [DebuggerNonUserCode] get => _txtITRURelifamt;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRURelifamt = value;
    }

    internal virtual Label Label497
    {
        [DebuggerNonUserCode]
        get => _Label497;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label497 = value;
    }

    internal virtual Label Label498
    {
        [DebuggerNonUserCode]
        get => _Label498;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label498 = value;
    }

    internal virtual Label Label499
    {
        [DebuggerNonUserCode]
        get => _Label499;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label499 = value;
    }

    internal virtual FpSpread sprITRUTxPayment
    {
        [DebuggerNonUserCode] get => _sprITRUTxPayment;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprITRUTxPayment_Advance;
            ChangeEventHandler value3 = sprITRUTxPayment_Change;
            MouseEventHandler value4 = sprITRUTxPayment_MouseDown;
            var sprITRUTxPayment = _sprITRUTxPayment;
            if (sprITRUTxPayment is not null)
            {
                sprITRUTxPayment.Advance -= value2;
                sprITRUTxPayment.Change -= value3;
                sprITRUTxPayment.MouseDown -= value4;
            }

            _sprITRUTxPayment = value;
            sprITRUTxPayment = _sprITRUTxPayment;
            if (sprITRUTxPayment is not null)
            {
                sprITRUTxPayment.Advance += value2;
                sprITRUTxPayment.Change += value3;
                sprITRUTxPayment.MouseDown += value4;
            }
        }
    }

    internal virtual SheetView sprITRUTxPayment_Sheet1
    {
        [DebuggerNonUserCode] get => _sprITRUTxPayment_Sheet1;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprITRUTxPayment_Sheet1 = value;
    }

    internal virtual TextBox txtITRU140B
    {
        [DebuggerNonUserCode] get => _txtITRU140B;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRU140B_TextChanged;
            var txtITRU140B = _txtITRU140B;
            if (txtITRU140B is not null)
            {
                txtITRU140B.TextChanged -= value2;
            }

            _txtITRU140B = value;
            txtITRU140B = _txtITRU140B;
            if (txtITRU140B is not null)
            {
                txtITRU140B.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label500
    {
        [DebuggerNonUserCode]
        get => _Label500;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label500 = value;
    }

    internal virtual Label Label501
    {
        [DebuggerNonUserCode]
        get => _Label501;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label501 = value;
    }

    internal virtual Label Label502
    {
        [DebuggerNonUserCode]
        get => _Label502;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label502 = value;
    }

    internal virtual TextBox txtITRUTax140B
    {
        [DebuggerNonUserCode] get => _txtITRUTax140B;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUTax140B_TextChanged;
            var txtITRUTax140B = _txtITRUTax140B;
            if (txtITRUTax140B is not null)
            {
                txtITRUTax140B.TextChanged -= value2;
            }

            _txtITRUTax140B = value;
            txtITRUTax140B = _txtITRUTax140B;
            if (txtITRUTax140B is not null)
            {
                txtITRUTax140B.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRURegularSA
    {
        [DebuggerNonUserCode] get => _txtITRURegularSA;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAmtPayable_TextChanged;
            var txtITRURegularSA = _txtITRURegularSA;
            if (txtITRURegularSA is not null)
            {
                txtITRURegularSA.TextChanged -= value2;
            }

            _txtITRURegularSA = value;
            txtITRURegularSA = _txtITRURegularSA;
            if (txtITRURegularSA is not null)
            {
                txtITRURegularSA.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRU234F
    {
        [DebuggerNonUserCode] get => _txtITRU234F;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAggTaxLiaRefundNotIssue_TextChanged;
            var txtITRU234F = _txtITRU234F;
            if (txtITRU234F is not null)
            {
                txtITRU234F.TextChanged -= value2;
            }

            _txtITRU234F = value;
            txtITRU234F = _txtITRU234F;
            if (txtITRU234F is not null)
            {
                txtITRU234F.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRURefundIssue
    {
        [DebuggerNonUserCode] get => _txtITRURefundIssue;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAmtPayable_TextChanged;
            var txtITRURefundIssue = _txtITRURefundIssue;
            if (txtITRURefundIssue is not null)
            {
                txtITRURefundIssue.TextChanged -= value2;
            }

            _txtITRURefundIssue = value;
            txtITRURefundIssue = _txtITRURefundIssue;
            if (txtITRURefundIssue is not null)
            {
                txtITRURefundIssue.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRURefundClaimed
    {
        [DebuggerNonUserCode] get => _txtITRURefundClaimed;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAmtPayable_TextChanged;
            var txtITRURefundClaimed = _txtITRURefundClaimed;
            if (txtITRURefundClaimed is not null)
            {
                txtITRURefundClaimed.TextChanged -= value2;
            }

            _txtITRURefundClaimed = value;
            txtITRURefundClaimed = _txtITRURefundClaimed;
            if (txtITRURefundClaimed is not null)
            {
                txtITRURefundClaimed.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUAmtPayableonLastValidRet
    {
        [DebuggerNonUserCode] get => _txtITRUAmtPayableonLastValidRet;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAmtPayable_TextChanged;
            var txtITRUAmtPayableonLastValidRet = _txtITRUAmtPayableonLastValidRet;
            if (txtITRUAmtPayableonLastValidRet is not null)
            {
                txtITRUAmtPayableonLastValidRet.TextChanged -= value2;
            }

            _txtITRUAmtPayableonLastValidRet = value;
            txtITRUAmtPayableonLastValidRet = _txtITRUAmtPayableonLastValidRet;
            if (txtITRUAmtPayableonLastValidRet is not null)
            {
                txtITRUAmtPayableonLastValidRet.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUAmtPayable
    {
        [DebuggerNonUserCode] get => _txtITRUAmtPayable;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAmtPayable_TextChanged;
            var txtITRUAmtPayable = _txtITRUAmtPayable;
            if (txtITRUAmtPayable is not null)
            {
                txtITRUAmtPayable.TextChanged -= value2;
            }

            _txtITRUAmtPayable = value;
            txtITRUAmtPayable = _txtITRUAmtPayable;
            if (txtITRUAmtPayable is not null)
            {
                txtITRUAmtPayable.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUTaxDue
    {
        [DebuggerNonUserCode] get => _txtITRUTaxDue;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRUTaxDue = value;
    }

    internal virtual TextBox txtITRUNetAmtPayable
    {
        [DebuggerNonUserCode] get => _txtITRUNetAmtPayable;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRUNetAmtPayable = value;
    }

    internal virtual TextBox txtITRUAddiTaxLia
    {
        [DebuggerNonUserCode] get => _txtITRUAddiTaxLia;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUAddiTaxLia_TextChanged;
            var txtITRUAddiTaxLia = _txtITRUAddiTaxLia;
            if (txtITRUAddiTaxLia is not null)
            {
                txtITRUAddiTaxLia.TextChanged -= value2;
            }

            _txtITRUAddiTaxLia = value;
            txtITRUAddiTaxLia = _txtITRUAddiTaxLia;
            if (txtITRUAddiTaxLia is not null)
            {
                txtITRUAddiTaxLia.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
    {
        [DebuggerNonUserCode] get => _txtITRUAggTaxLiaRefundNotIssue;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAggTaxLiaRefundNotIssue_TextChanged;
            var txtITRUAggTaxLiaRefundNotIssue = _txtITRUAggTaxLiaRefundNotIssue;
            if (txtITRUAggTaxLiaRefundNotIssue is not null)
            {
                txtITRUAggTaxLiaRefundNotIssue.TextChanged -= value2;
            }

            _txtITRUAggTaxLiaRefundNotIssue = value;
            txtITRUAggTaxLiaRefundNotIssue = _txtITRUAggTaxLiaRefundNotIssue;
            if (txtITRUAggTaxLiaRefundNotIssue is not null)
            {
                txtITRUAggTaxLiaRefundNotIssue.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtITRUAggTaxLiaRefundIssue
    {
        [DebuggerNonUserCode] get => _txtITRUAggTaxLiaRefundIssue;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAggTaxLiaRefundNotIssue_TextChanged;
            var txtITRUAggTaxLiaRefundIssue = _txtITRUAggTaxLiaRefundIssue;
            if (txtITRUAggTaxLiaRefundIssue is not null)
            {
                txtITRUAggTaxLiaRefundIssue.TextChanged -= value2;
            }

            _txtITRUAggTaxLiaRefundIssue = value;
            txtITRUAggTaxLiaRefundIssue = _txtITRUAggTaxLiaRefundIssue;
            if (txtITRUAggTaxLiaRefundIssue is not null)
            {
                txtITRUAggTaxLiaRefundIssue.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label503
    {
        [DebuggerNonUserCode]
        get => _Label503;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label503 = value;
    }

    internal virtual Label Label504
    {
        [DebuggerNonUserCode]
        get => _Label504;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label504 = value;
    }

    internal virtual Label Label505
    {
        [DebuggerNonUserCode]
        get => _Label505;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label505 = value;
    }

    internal virtual Label Label506
    {
        [DebuggerNonUserCode]
        get => _Label506;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label506 = value;
    }

    internal virtual TextBox txtITRUtotInconLastValidRet
    {
        [DebuggerNonUserCode] get => _txtITRUtotInconLastValidRet;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRUtotInconLastValidRet = value;
    }

    internal virtual Label Label507
    {
        [DebuggerNonUserCode]
        get => _Label507;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label507 = value;
    }

    internal virtual TextBox txtITRUTotHead
    {
        [DebuggerNonUserCode] get => _txtITRUTotHead;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUTotHead_TextChanged;
            var txtITRUTotHead = _txtITRUTotHead;
            if (txtITRUTotHead is not null)
            {
                txtITRUTotHead.TextChanged -= value2;
            }

            _txtITRUTotHead = value;
            txtITRUTotHead = _txtITRUTotHead;
            if (txtITRUTotHead is not null)
            {
                txtITRUTotHead.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label508
    {
        [DebuggerNonUserCode]
        get => _Label508;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label508 = value;
    }

    internal virtual Label Label509
    {
        [DebuggerNonUserCode]
        get => _Label509;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label509 = value;
    }

    internal virtual TextBox txtITRUCG
    {
        [DebuggerNonUserCode] get => _txtITRUCG;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUSal_TextChanged;
            var txtITRUCG = _txtITRUCG;
            if (txtITRUCG is not null)
            {
                txtITRUCG.TextChanged -= value2;
            }

            _txtITRUCG = value;
            txtITRUCG = _txtITRUCG;
            if (txtITRUCG is not null)
            {
                txtITRUCG.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label510
    {
        [DebuggerNonUserCode]
        get => _Label510;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label510 = value;
    }

    internal virtual TextBox txtITRUHP
    {
        [DebuggerNonUserCode] get => _txtITRUHP;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUSal_TextChanged;
            var txtITRUHP = _txtITRUHP;
            if (txtITRUHP is not null)
            {
                txtITRUHP.TextChanged -= value2;
            }

            _txtITRUHP = value;
            txtITRUHP = _txtITRUHP;
            if (txtITRUHP is not null)
            {
                txtITRUHP.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label511
    {
        [DebuggerNonUserCode]
        get => _Label511;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label511 = value;
    }

    internal virtual TextBox txtITRUOS
    {
        [DebuggerNonUserCode] get => _txtITRUOS;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUSal_TextChanged;
            var txtITRUOS = _txtITRUOS;
            if (txtITRUOS is not null)
            {
                txtITRUOS.TextChanged -= value2;
            }

            _txtITRUOS = value;
            txtITRUOS = _txtITRUOS;
            if (txtITRUOS is not null)
            {
                txtITRUOS.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label512
    {
        [DebuggerNonUserCode]
        get => _Label512;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label512 = value;
    }

    internal virtual Label Label513
    {
        [DebuggerNonUserCode]
        get => _Label513;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label513 = value;
    }

    internal virtual Label Label514
    {
        [DebuggerNonUserCode]
        get => _Label514;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label514 = value;
    }

    internal virtual TextBox txtITRUTotIncPartBTI
    {
        [DebuggerNonUserCode] get => _txtITRUTotIncPartBTI;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRUTotIncPartBTI = value;
    }

    internal virtual TextBox txtITRUBP
    {
        [DebuggerNonUserCode] get => _txtITRUBP;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtITRUSal_TextChanged;
            var txtITRUBP = _txtITRUBP;
            if (txtITRUBP is not null)
            {
                txtITRUBP.TextChanged -= value2;
            }

            _txtITRUBP = value;
            txtITRUBP = _txtITRUBP;
            if (txtITRUBP is not null)
            {
                txtITRUBP.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label515
    {
        [DebuggerNonUserCode]
        get => _Label515;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label515 = value;
    }

    internal virtual Label Label516
    {
        [DebuggerNonUserCode]
        get => _Label516;
        [DebuggerNonUserCode]
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label516 = value;
    }
}

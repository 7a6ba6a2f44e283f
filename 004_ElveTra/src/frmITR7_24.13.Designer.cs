using System;
using System.Security.Cryptography;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR7_24
{
    internal virtual TextBox txtTot562x
    {
        get
        {
            return _txtTot562x;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtDividendsIncome_TextChanged;
            if (_txtTot562x is not null)
            {
                _txtTot562x.TextChanged -= obj;
            }

            _txtTot562x = value;
            if (_txtTot562x is not null)
            {
                _txtTot562x.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label549
    {
        get
        {
            return _Label549;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label549 = value;
        }
    }

    internal virtual TextBox txtOSPassInc
    {
        get
        {
            return _txtOSPassInc;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtOSbnksaving_TextChanged;
            if (_txtOSPassInc is not null)
            {
                _txtOSPassInc.TextChanged -= obj;
            }

            _txtOSPassInc = value;
            if (_txtOSPassInc is not null)
            {
                _txtOSPassInc.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label550
    {
        get
        {
            return _Label550;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label550 = value;
        }
    }

    internal virtual TextBox txtOSotherinterest
    {
        get
        {
            return _txtOSotherinterest;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtOSbnksaving_TextChanged;
            if (_txtOSotherinterest is not null)
            {
                _txtOSotherinterest.TextChanged -= obj;
            }

            _txtOSotherinterest = value;
            if (_txtOSotherinterest is not null)
            {
                _txtOSotherinterest.TextChanged += obj;
            }
        }
    }

    internal virtual TextBox txtOSTaxRefund
    {
        get
        {
            return _txtOSTaxRefund;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtOSbnksaving_TextChanged;
            if (_txtOSTaxRefund is not null)
            {
                _txtOSTaxRefund.TextChanged -= obj;
            }

            _txtOSTaxRefund = value;
            if (_txtOSTaxRefund is not null)
            {
                _txtOSTaxRefund.TextChanged += obj;
            }
        }
    }

    internal virtual TextBox txtOSTermDeposit
    {
        get
        {
            return _txtOSTermDeposit;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtOSbnksaving_TextChanged;
            if (_txtOSTermDeposit is not null)
            {
                _txtOSTermDeposit.TextChanged -= obj;
            }

            _txtOSTermDeposit = value;
            if (_txtOSTermDeposit is not null)
            {
                _txtOSTermDeposit.TextChanged += obj;
            }
        }
    }

    internal virtual TextBox txtOSbnksaving
    {
        get
        {
            return _txtOSbnksaving;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtOSbnksaving_TextChanged;
            if (_txtOSbnksaving is not null)
            {
                _txtOSbnksaving.TextChanged -= obj;
            }

            _txtOSbnksaving = value;
            if (_txtOSbnksaving is not null)
            {
                _txtOSbnksaving.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label551
    {
        get
        {
            return _Label551;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label551 = value;
        }
    }

    internal virtual Label Label552
    {
        get
        {
            return _Label552;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label552 = value;
        }
    }

    internal virtual TextBox txtDividendsIncome
    {
        get
        {
            return _txtDividendsIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtDividendsIncome_TextChanged;
            if (_txtDividendsIncome is not null)
            {
                _txtDividendsIncome.TextChanged -= obj;
            }

            _txtDividendsIncome = value;
            if (_txtDividendsIncome is not null)
            {
                _txtDividendsIncome.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label553
    {
        get
        {
            return _Label553;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label553 = value;
        }
    }

    internal virtual TextBox txtInterestIncome
    {
        get
        {
            return _txtInterestIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtDividendsIncome_TextChanged;
            if (_txtInterestIncome is not null)
            {
                _txtInterestIncome.TextChanged -= obj;
            }

            _txtInterestIncome = value;
            if (_txtInterestIncome is not null)
            {
                _txtInterestIncome.TextChanged += obj;
            }
        }
    }

    internal virtual TextBox txtRentalIncome
    {
        get
        {
            return _txtRentalIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtDividendsIncome_TextChanged;
            if (_txtRentalIncome is not null)
            {
                _txtRentalIncome.TextChanged -= obj;
            }

            _txtRentalIncome = value;
            if (_txtRentalIncome is not null)
            {
                _txtRentalIncome.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label554
    {
        get
        {
            return _Label554;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label554 = value;
        }
    }

    internal virtual Label Label555
    {
        get
        {
            return _Label555;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label555 = value;
        }
    }

    internal virtual Label Label562
    {
        get
        {
            return _Label562;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label562 = value;
        }
    }

    internal virtual TextBox txtDonationOther
    {
        get
        {
            return _txtDonationOther;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtTotalContriFund_TextChanged;
            if (_txtDonationOther is not null)
            {
                _txtDonationOther.TextChanged -= obj;
            }

            _txtDonationOther = value;
            if (_txtDonationOther is not null)
            {
                _txtDonationOther.TextChanged += obj;
            }
        }
    }

    internal virtual TextBox txtWinningOnline115BBJ
    {
        get
        {
            return _txtWinningOnline115BBJ;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtWinningOnline115BBJ = value;
        }
    }

    internal virtual Label Label866
    {
        get
        {
            return _Label866;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label866 = value;
        }
    }

    internal virtual MaskedTextBox mskfrm10Date
    {
        get
        {
            return _mskfrm10Date;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskfrm10Date = value;
        }
    }

    internal virtual Label Label868
    {
        get
        {
            return _Label868;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label868 = value;
        }
    }

    internal virtual TextBox txtExmpnotallowIT
    {
        get
        {
            return _txtExmpnotallowIT;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtIncomeChargeable11B_TextChanged;
            if (_txtExmpnotallowIT is not null)
            {
                _txtExmpnotallowIT.TextChanged -= obj;
            }

            _txtExmpnotallowIT = value;
            if (_txtExmpnotallowIT is not null)
            {
                _txtExmpnotallowIT.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label870
    {
        get
        {
            return _Label870;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label870 = value;
        }
    }

    internal virtual Label Label869
    {
        get
        {
            return _Label869;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label869 = value;
        }
    }

    internal virtual TextBox txtIncTaxAct
    {
        get
        {
            return _txtIncTaxAct;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtPartB34v_TextChanged;
            if (_txtIncTaxAct is not null)
            {
                _txtIncTaxAct.TextChanged -= obj;
            }

            _txtIncTaxAct = value;
            if (_txtIncTaxAct is not null)
            {
                _txtIncTaxAct.TextChanged += obj;
            }
        }
    }

    internal virtual Label Label871
    {
        get
        {
            return _Label871;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label871 = value;
        }
    }

    internal virtual ComboBox cbofrm10
    {
        get
        {
            return _cbofrm10;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cbofrm10 = value;
        }
    }

    internal virtual CheckBox chkprintdate
    {
        get
        {
            return _chkprintdate;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _chkprintdate = value;
        }
    }

    internal virtual CheckBox ChkuploadITR
    {
        get
        {
            return _ChkuploadITR;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _ChkuploadITR = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
    {
        get
        {
            return _sprSetOffCY;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSetOffCY = value;
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
    {
        get
        {
            return _sprSetOffCY_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSetOffCY_Sheet1 = value;
        }
    }

    internal virtual Label Label511
    {
        get
        {
            return _Label511;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label511 = value;
        }
    }

    internal virtual TextBox txtschA_A1AaDifference
    {
        get
        {
            return _txtschA_A1AaDifference;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler obj = txtVolContribution_TextChanged;
            if (_txtschA_A1AaDifference is not null)
            {
                _txtschA_A1AaDifference.TextChanged -= obj;
            }

            _txtschA_A1AaDifference = value;
            if (_txtschA_A1AaDifference is not null)
            {
                _txtschA_A1AaDifference.TextChanged += obj;
            }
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

    private void frmITR7_FormClosing(object sender, FormClosingEventArgs e)
    {
        clsReturnFile readFile = new();
        readFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    private void frmITR7_KeyDown(object sender, KeyEventArgs e)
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
            PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }
        else if (e.KeyCode == Keys.F11)
        {
            PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }
        else if (e.KeyCode == Keys.Escape)
        {
            Microsoft.VisualBasic.CompilerServices.ProjectData.EndApp();
        }
    }

    private void ITRTab_Click(object sender, EventArgs e)
    {
        if (ITRTab.SelectedIndex == 27)
        {
            CheckJsonForValidation(0);
        }
        else
        {
            SetSpreadWidth(checked((short)ITRTab.SelectedIndex));
        }
    }
}

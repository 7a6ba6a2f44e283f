using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR2_26 : Form
{

    internal virtual Label Label516
    {
        get
        {
            return _Label516;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label516 = value;
        }
    }

    internal virtual Label Label517
    {
        get
        {
            return _Label517;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label517 = value;
        }
    }

    internal virtual Label Label518
    {
        get
        {
            return _Label518;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label518 = value;
        }
    }

    internal virtual Label Label519
    {
        get
        {
            return _Label519;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label519 = value;
        }
    }

    internal virtual Label Label520
    {
        get
        {
            return _Label520;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label520 = value;
        }
    }

    internal virtual Label Label521
    {
        get
        {
            return _Label521;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label521 = value;
        }
    }

    internal virtual Label lblAdhar
    {
        get
        {
            return _lblAdhar;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lblAdhar = value;
        }
    }

    internal virtual ComboBox cboEmployerCategory
    {
        get
        {
            return _cboEmployerCategory;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboEmployerCategory = value;
        }
    }

    internal virtual Label Label522
    {
        get
        {
            return _Label522;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label522 = value;
        }
    }

    internal virtual Label Label206
    {
        get
        {
            return _Label206;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label206 = value;
        }
    }

    internal virtual TextBox txtReprMobile
    {
        get
        {
            return _txtReprMobile;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtReprMobile = value;
        }
    }

    internal virtual Label Label2
    {
        get
        {
            return _Label2;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label2 = value;
        }
    }

    internal virtual TextBox txtReprEmail
    {
        get
        {
            return _txtReprEmail;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtReprEmail = value;
        }
    }

    internal virtual TextBox txtZipCode1
    {
        get
        {
            return _txtZipCode1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtZipCode1 = value;
        }
    }

    internal virtual Label Label46
    {
        get
        {
            return _Label46;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label46 = value;
        }
    }

    internal virtual ComboBox cboCountry1
    {
        get
        {
            return _cboCountry1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboCountry1 = value;
        }
    }

    internal virtual Label Label49
    {
        get
        {
            return _Label49;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label49 = value;
        }
    }

    internal virtual TextBox txtInt234I
    {
        get
        {
            return _txtInt234I;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtInt234A_TextChanged;
            if (_txtInt234I is not null)
            {
                _txtInt234I.TextChanged -= value2;
            }

            _txtInt234I = value;
            if (_txtInt234I is not null)
            {
                _txtInt234I.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label170
    {
        get
        {
            return _Label170;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label170 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread spr80cccPensionfund
    {
        get
        {
            return _spr80cccPensionfund;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            MouseEventHandler value2 = spr80cccPensionfund_MouseDown;
            FarPoint.Win.Spread.AdvanceEventHandler value3 = spr80cccPensionfund_Advance;
            FarPoint.Win.Spread.ChangeEventHandler value4 = spr80cccPensionfund_Change;
            if (_spr80cccPensionfund is not null)
            {
                ((Control)_spr80cccPensionfund).MouseDown -= value2;
                _spr80cccPensionfund.Advance -= value3;
                _spr80cccPensionfund.Change -= value4;
            }

            _spr80cccPensionfund = value;
            if (_spr80cccPensionfund is not null)
            {
                ((Control)_spr80cccPensionfund).MouseDown += value2;
                _spr80cccPensionfund.Advance += value3;
                _spr80cccPensionfund.Change += value4;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView spr80cccPensionfund_Sheet1
    {
        get
        {
            return _spr80cccPensionfund_Sheet1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80cccPensionfund_Sheet1 = value;
        }
    }

    internal virtual TextBox txtTot80CCC
    {
        get
        {
            return _txtTot80CCC;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTot80CCC = value;
        }
    }

    internal virtual ComboBox cboSecAdd
    {
        get
        {
            return _cboSecAdd;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = cboSecAdd_SelectedIndexChanged;
            if (_cboSecAdd is not null)
            {
                _cboSecAdd.SelectedIndexChanged -= value2;
            }

            _cboSecAdd = value;
            if (_cboSecAdd is not null)
            {
                _cboSecAdd.SelectedIndexChanged += value2;
            }
        }
    }

    internal virtual Label Label478
    {
        get
        {
            return _Label478;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label478 = value;
        }
    }

    internal virtual Label Label30
    {
        get
        {
            return _Label30;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label30 = value;
        }
    }

    internal virtual MaskedTextBox txtTaxReliefAY
    {
        get
        {
            return _txtTaxReliefAY;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTaxReliefAY = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprPRANNo
    {
        get
        {
            return _sprPRANNo;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.AdvanceEventHandler value2 = sprPRANNo_Advance;
            MouseEventHandler value3 = sprPRANNo_MouseDown;
            if (_sprPRANNo is not null)
            {
                _sprPRANNo.Advance -= value2;
                ((Control)_sprPRANNo).MouseDown -= value3;
            }

            _sprPRANNo = value;
            if (_sprPRANNo is not null)
            {
                _sprPRANNo.Advance += value2;
                ((Control)_sprPRANNo).MouseDown += value3;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprPRANNo_Sheet1
    {
        get
        {
            return _sprPRANNo_Sheet1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprPRANNo_Sheet1 = value;
        }
    }

    internal virtual TextBox txtDTAATotal1
    {
        get
        {
            return _txtDTAATotal1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            EventHandler value3 = txtOtherGrossIncome_TextChanged;
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged -= value2;
                _txtDTAATotal1.TextChanged -= value3;
            }

            _txtDTAATotal1 = value;
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged += value2;
                _txtDTAATotal1.TextChanged += value3;
            }
        }
    }

    internal virtual Label Label85
    {
        get
        {
            return _Label85;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label85 = value;
        }
    }

    internal virtual Label Label31
    {
        get
        {
            return _Label31;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label31 = value;
        }
    }

    private void txtFirstName_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(txtFirstName, "First Name");
    }

    private void txtMiddleName_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
    }

    private void txtLastName_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(txtLastName, "Last Name");
    }

    private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
    {
        e.DrawBackground();
        e.DrawBorder();
        e.DrawText();
    }

    private void btnPrev_Click(object sender, EventArgs e)
    {
        if (TabControl1.SelectedIndex > 0)
        {
            TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
        }
    }

    private void btnNext_Click(object sender, EventArgs e)
    {
        if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
        {
            TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
        }
    }
}

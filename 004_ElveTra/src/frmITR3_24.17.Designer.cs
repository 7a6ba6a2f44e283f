using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra;
public partial class frmITR3_24 : Form
{
    internal virtual FpSpread sprDeduction
    {
        get
        {
            return _sprDeduction;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprDeduction_Advance;
            ChangeEventHandler value3 = sprDeduction_Change;
            EditorNotifyEventHandler value4 = sprDeduction_ComboCloseUp;
            MouseEventHandler value5 = sprDeduction_MouseDown;
            EventHandler value6 = sprDeduction_Enter;
            EventHandler value7 = sprDeduction_Leave;
            FpSpread sprDeduction = _sprDeduction;
            if (sprDeduction != null)
            {
                sprDeduction.Advance -= value2;
                sprDeduction.Change -= value3;
                sprDeduction.ComboCloseUp -= value4;
                sprDeduction.MouseDown -= value5;
                sprDeduction.Enter -= value6;
                sprDeduction.Leave -= value7;
            }
            _sprDeduction = value;
            sprDeduction = _sprDeduction;
            if (sprDeduction != null)
            {
                sprDeduction.Advance += value2;
                sprDeduction.Change += value3;
                sprDeduction.ComboCloseUp += value4;
                sprDeduction.MouseDown += value5;
                sprDeduction.Enter += value6;
                sprDeduction.Leave += value7;
            }
        }
    }

    internal virtual FpSpread sprOSPTI
    {
        get
        {
            return _sprOSPTI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprOSPTI_Advance;
            MouseEventHandler value3 = sprOSPTI_MouseDown;
            EventHandler value4 = sprOSPTI_Enter;
            EventHandler value5 = sprOSPTI_Leave;
            ChangeEventHandler value6 = sprOSPTI_Change;
            FpSpread sprOSPTI = _sprOSPTI;
            if (sprOSPTI != null)
            {
                sprOSPTI.Advance -= value2;
                sprOSPTI.MouseDown -= value3;
                sprOSPTI.Enter -= value4;
                sprOSPTI.Leave -= value5;
                sprOSPTI.Change -= value6;
            }
            _sprOSPTI = value;
            sprOSPTI = _sprOSPTI;
            if (sprOSPTI != null)
            {
                sprOSPTI.Advance += value2;
                sprOSPTI.MouseDown += value3;
                sprOSPTI.Enter += value4;
                sprOSPTI.Leave += value5;
                sprOSPTI.Change += value6;
            }
        }
    }

    internal virtual TextBox txtWinningonlinegame
    {
        get
        {
            return _txtWinningonlinegame;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox txtWinningonlinegame = _txtWinningonlinegame;
            if (txtWinningonlinegame != null)
            {
                txtWinningonlinegame.TextChanged -= value2;
            }
            _txtWinningonlinegame = value;
            txtWinningonlinegame = _txtWinningonlinegame;
            if (txtWinningonlinegame != null)
            {
                txtWinningonlinegame.TextChanged += value2;
            }
        }
    }

    internal virtual FpSpread spr80GGC
    {
        get
        {
            return _spr80GGC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = spr80GGC_Advance;
            MouseEventHandler value3 = spr80GGC_MouseDown;
            EventHandler value4 = spr80GGC_Leave;
            EventHandler value5 = spr80GGC_Enter;
            ChangeEventHandler value6 = spr80GGC_Change;
            FpSpread spr80GGC = _spr80GGC;
            if (spr80GGC != null)
            {
                spr80GGC.Advance -= value2;
                spr80GGC.MouseDown -= value3;
                spr80GGC.Leave -= value4;
                spr80GGC.Enter -= value5;
                spr80GGC.Change -= value6;
            }
            _spr80GGC = value;
            spr80GGC = _spr80GGC;
            if (spr80GGC != null)
            {
                spr80GGC.Advance += value2;
                spr80GGC.MouseDown += value3;
                spr80GGC.Leave += value4;
                spr80GGC.Enter += value5;
                spr80GGC.Change += value6;
            }
        }
    }

    internal virtual FpSpread spr80GGA
    {
        get
        {
            return _spr80GGA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = spr80GGA_Enter;
            EventHandler value3 = spr80GGA_Leave;
            AdvanceEventHandler value4 = spr80GGA_Advance;
            ChangeEventHandler value5 = spr80GGA_Change;
            MouseEventHandler value6 = spr80GGA_MouseDown;
            FpSpread spr80GGA = _spr80GGA;
            if (spr80GGA != null)
            {
                spr80GGA.Enter -= value2;
                spr80GGA.Leave -= value3;
                spr80GGA.Advance -= value4;
                spr80GGA.Change -= value5;
                spr80GGA.MouseDown -= value6;
            }
            _spr80GGA = value;
            spr80GGA = _spr80GGA;
            if (spr80GGA != null)
            {
                spr80GGA.Enter += value2;
                spr80GGA.Leave += value3;
                spr80GGA.Advance += value4;
                spr80GGA.Change += value5;
                spr80GGA.MouseDown += value6;
            }
        }
    }

    internal virtual TextBox txtOthDonationD
    {
        get
        {
            return _txtOthDonationD;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOthDonationA_TextChanged;
            TextBox txtOthDonationD = _txtOthDonationD;
            if (txtOthDonationD != null)
            {
                txtOthDonationD.TextChanged -= value2;
            }
            _txtOthDonationD = value;
            txtOthDonationD = _txtOthDonationD;
            if (txtOthDonationD != null)
            {
                txtOthDonationD.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtCashDonationd
    {
        get
        {
            return _txtCashDonationd;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtCashDonationA_TextChanged;
            TextBox txtCashDonationd = _txtCashDonationd;
            if (txtCashDonationd != null)
            {
                txtCashDonationd.TextChanged -= value2;
            }
            _txtCashDonationd = value;
            txtCashDonationd = _txtCashDonationd;
            if (txtCashDonationd != null)
            {
                txtCashDonationd.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOthDonationC
    {
        get
        {
            return _txtOthDonationC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOthDonationA_TextChanged;
            TextBox txtOthDonationC = _txtOthDonationC;
            if (txtOthDonationC != null)
            {
                txtOthDonationC.TextChanged -= value2;
            }
            _txtOthDonationC = value;
            txtOthDonationC = _txtOthDonationC;
            if (txtOthDonationC != null)
            {
                txtOthDonationC.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtCashDonationC
    {
        get
        {
            return _txtCashDonationC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtCashDonationA_TextChanged;
            TextBox txtCashDonationC = _txtCashDonationC;
            if (txtCashDonationC != null)
            {
                txtCashDonationC.TextChanged -= value2;
            }
            _txtCashDonationC = value;
            txtCashDonationC = _txtCashDonationC;
            if (txtCashDonationC != null)
            {
                txtCashDonationC.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtCashDonationB
    {
        get
        {
            return _txtCashDonationB;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtCashDonationA_TextChanged;
            TextBox txtCashDonationB = _txtCashDonationB;
            if (txtCashDonationB != null)
            {
                txtCashDonationB.TextChanged -= value2;
            }
            _txtCashDonationB = value;
            txtCashDonationB = _txtCashDonationB;
            if (txtCashDonationB != null)
            {
                txtCashDonationB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOthDonationB
    {
        get
        {
            return _txtOthDonationB;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOthDonationA_TextChanged;
            TextBox txtOthDonationB = _txtOthDonationB;
            if (txtOthDonationB != null)
            {
                txtOthDonationB.TextChanged -= value2;
            }
            _txtOthDonationB = value;
            txtOthDonationB = _txtOthDonationB;
            if (txtOthDonationB != null)
            {
                txtOthDonationB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtOthDonationA
    {
        get
        {
            return _txtOthDonationA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtOthDonationA_TextChanged;
            TextBox txtOthDonationA = _txtOthDonationA;
            if (txtOthDonationA != null)
            {
                txtOthDonationA.TextChanged -= value2;
            }
            _txtOthDonationA = value;
            txtOthDonationA = _txtOthDonationA;
            if (txtOthDonationA != null)
            {
                txtOthDonationA.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtCashDonationA
    {
        get
        {
            return _txtCashDonationA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtCashDonationA_TextChanged;
            TextBox txtCashDonationA = _txtCashDonationA;
            if (txtCashDonationA != null)
            {
                txtCashDonationA.TextChanged -= value2;
            }
            _txtCashDonationA = value;
            txtCashDonationA = _txtCashDonationA;
            if (txtCashDonationA != null)
            {
                txtCashDonationA.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtELgAmtDonationD
    {
        get
        {
            return _txtELgAmtDonationD;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtELgAmtDonationA_TextChanged;
            TextBox txtELgAmtDonationD = _txtELgAmtDonationD;
            if (txtELgAmtDonationD != null)
            {
                txtELgAmtDonationD.TextChanged -= value2;
            }
            _txtELgAmtDonationD = value;
            txtELgAmtDonationD = _txtELgAmtDonationD;
            if (txtELgAmtDonationD != null)
            {
                txtELgAmtDonationD.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtELgAmtDonationA
    {
        get
        {
            return _txtELgAmtDonationA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtELgAmtDonationA_TextChanged;
            TextBox txtELgAmtDonationA = _txtELgAmtDonationA;
            if (txtELgAmtDonationA != null)
            {
                txtELgAmtDonationA.TextChanged -= value2;
            }
            _txtELgAmtDonationA = value;
            txtELgAmtDonationA = _txtELgAmtDonationA;
            if (txtELgAmtDonationA != null)
            {
                txtELgAmtDonationA.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtELgAmtDonationC
    {
        get
        {
            return _txtELgAmtDonationC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtELgAmtDonationA_TextChanged;
            TextBox txtELgAmtDonationC = _txtELgAmtDonationC;
            if (txtELgAmtDonationC != null)
            {
                txtELgAmtDonationC.TextChanged -= value2;
            }
            _txtELgAmtDonationC = value;
            txtELgAmtDonationC = _txtELgAmtDonationC;
            if (txtELgAmtDonationC != null)
            {
                txtELgAmtDonationC.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtELgAmtDonationB
    {
        get
        {
            return _txtELgAmtDonationB;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtELgAmtDonationA_TextChanged;
            TextBox txtELgAmtDonationB = _txtELgAmtDonationB;
            if (txtELgAmtDonationB != null)
            {
                txtELgAmtDonationB.TextChanged -= value2;
            }
            _txtELgAmtDonationB = value;
            txtELgAmtDonationB = _txtELgAmtDonationB;
            if (txtELgAmtDonationB != null)
            {
                txtELgAmtDonationB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtAmtDonationD
    {
        get
        {
            return _txtAmtDonationD;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAmtDonationA_TextChanged;
            TextBox txtAmtDonationD = _txtAmtDonationD;
            if (txtAmtDonationD != null)
            {
                txtAmtDonationD.TextChanged -= value2;
            }
            _txtAmtDonationD = value;
            txtAmtDonationD = _txtAmtDonationD;
            if (txtAmtDonationD != null)
            {
                txtAmtDonationD.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtAmtDonationC
    {
        get
        {
            return _txtAmtDonationC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAmtDonationA_TextChanged;
            TextBox txtAmtDonationC = _txtAmtDonationC;
            if (txtAmtDonationC != null)
            {
                txtAmtDonationC.TextChanged -= value2;
            }
            _txtAmtDonationC = value;
            txtAmtDonationC = _txtAmtDonationC;
            if (txtAmtDonationC != null)
            {
                txtAmtDonationC.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtAmtDonationA
    {
        get
        {
            return _txtAmtDonationA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtAmtDonationA_TextChanged;
            TextBox txtAmtDonationA = _txtAmtDonationA;
            if (txtAmtDonationA != null)
            {
                txtAmtDonationA.TextChanged -= value2;
            }
            _txtAmtDonationA = value;
            txtAmtDonationA = _txtAmtDonationA;
            if (txtAmtDonationA != null)
            {
                txtAmtDonationA.TextChanged += value2;
            }
        }
    }
}

using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get { return _txtLTCGSpecialRateIndiaDTAA; }
            set
            {
                EventHandler handler = txtLTCGSpecialRateIndiaDTAA_TextChanged;
                if (_txtLTCGSpecialRateIndiaDTAA != null)
                    _txtLTCGSpecialRateIndiaDTAA.TextChanged -= handler;
                _txtLTCGSpecialRateIndiaDTAA = value;
                if (_txtLTCGSpecialRateIndiaDTAA != null)
                    _txtLTCGSpecialRateIndiaDTAA.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTotalDeduction54
        {
            get { return _txtTotalDeduction54; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54 != null)
                    _txtTotalDeduction54.TextChanged -= handler;
                _txtTotalDeduction54 = value;
                if (_txtTotalDeduction54 != null)
                    _txtTotalDeduction54.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
        {
            get { return _sprCGDeduction54; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54_MouseDown;
                EventHandler enterHandler = sprCGDeduction54_Enter;
                EventHandler leaveHandler = sprCGDeduction54_Leave;
                if (_sprCGDeduction54 != null)
                {
                    _sprCGDeduction54.Advance -= advanceHandler;
                    _sprCGDeduction54.Change -= changeHandler;
                    _sprCGDeduction54.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54.Enter -= enterHandler;
                    _sprCGDeduction54.Leave -= leaveHandler;
                }
                _sprCGDeduction54 = value;
                if (_sprCGDeduction54 != null)
                {
                    _sprCGDeduction54.Advance += advanceHandler;
                    _sprCGDeduction54.Change += changeHandler;
                    _sprCGDeduction54.MouseDown += mouseDownHandler;
                    _sprCGDeduction54.Enter += enterHandler;
                    _sprCGDeduction54.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction54B
        {
            get { return _txtTotalDeduction54B; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54B != null)
                    _txtTotalDeduction54B.TextChanged -= handler;
                _txtTotalDeduction54B = value;
                if (_txtTotalDeduction54B != null)
                    _txtTotalDeduction54B.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
        {
            get { return _sprCGDeduction54B; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54B_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54B_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54B_MouseDown;
                EventHandler enterHandler = sprCGDeduction54B_Enter;
                EventHandler leaveHandler = sprCGDeduction54B_Leave;
                if (_sprCGDeduction54B != null)
                {
                    _sprCGDeduction54B.Advance -= advanceHandler;
                    _sprCGDeduction54B.Change -= changeHandler;
                    _sprCGDeduction54B.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54B.Enter -= enterHandler;
                    _sprCGDeduction54B.Leave -= leaveHandler;
                }
                _sprCGDeduction54B = value;
                if (_sprCGDeduction54B != null)
                {
                    _sprCGDeduction54B.Advance += advanceHandler;
                    _sprCGDeduction54B.Change += changeHandler;
                    _sprCGDeduction54B.MouseDown += mouseDownHandler;
                    _sprCGDeduction54B.Enter += enterHandler;
                    _sprCGDeduction54B.Leave += leaveHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get { return _sprCGDeduction54D; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54D_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54D_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54D_MouseDown;
                EventHandler enterHandler = sprCGDeduction54D_Enter;
                EventHandler leaveHandler = sprCGDeduction54D_Leave;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Advance -= advanceHandler;
                    _sprCGDeduction54D.Change -= changeHandler;
                    _sprCGDeduction54D.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54D.Enter -= enterHandler;
                    _sprCGDeduction54D.Leave -= leaveHandler;
                }
                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Advance += advanceHandler;
                    _sprCGDeduction54D.Change += changeHandler;
                    _sprCGDeduction54D.MouseDown += mouseDownHandler;
                    _sprCGDeduction54D.Enter += enterHandler;
                    _sprCGDeduction54D.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction54D
        {
            get { return _txtTotalDeduction54D; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54D != null)
                    _txtTotalDeduction54D.TextChanged -= handler;
                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D != null)
                    _txtTotalDeduction54D.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTotalDeduction54EC
        {
            get { return _txtTotalDeduction54EC; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54EC != null)
                    _txtTotalDeduction54EC.TextChanged -= handler;
                _txtTotalDeduction54EC = value;
                if (_txtTotalDeduction54EC != null)
                    _txtTotalDeduction54EC.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get { return _sprCGDeduction54EC; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54EC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54EC_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54EC_MouseDown;
                EventHandler enterHandler = sprCGDeduction54EC_Enter;
                EventHandler leaveHandler = sprCGDeduction54EC_Leave;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Advance -= advanceHandler;
                    _sprCGDeduction54EC.Change -= changeHandler;
                    _sprCGDeduction54EC.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54EC.Enter -= enterHandler;
                    _sprCGDeduction54EC.Leave -= leaveHandler;
                }
                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Advance += advanceHandler;
                    _sprCGDeduction54EC.Change += changeHandler;
                    _sprCGDeduction54EC.MouseDown += mouseDownHandler;
                    _sprCGDeduction54EC.Enter += enterHandler;
                    _sprCGDeduction54EC.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction54F
        {
            get { return _txtTotalDeduction54F; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54F != null)
                    _txtTotalDeduction54F.TextChanged -= handler;
                _txtTotalDeduction54F = value;
                if (_txtTotalDeduction54F != null)
                    _txtTotalDeduction54F.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
        {
            get { return _sprCGDeduction54F; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54F_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54F_MouseDown;
                EventHandler enterHandler = sprCGDeduction54F_Enter;
                EventHandler leaveHandler = sprCGDeduction54F_Leave;
                if (_sprCGDeduction54F != null)
                {
                    _sprCGDeduction54F.Advance -= advanceHandler;
                    _sprCGDeduction54F.Change -= changeHandler;
                    _sprCGDeduction54F.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54F.Enter -= enterHandler;
                    _sprCGDeduction54F.Leave -= leaveHandler;
                }
                _sprCGDeduction54F = value;
                if (_sprCGDeduction54F != null)
                {
                    _sprCGDeduction54F.Advance += advanceHandler;
                    _sprCGDeduction54F.Change += changeHandler;
                    _sprCGDeduction54F.MouseDown += mouseDownHandler;
                    _sprCGDeduction54F.Enter += enterHandler;
                    _sprCGDeduction54F.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction54G
        {
            get { return _txtTotalDeduction54G; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54G != null)
                    _txtTotalDeduction54G.TextChanged -= handler;
                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G != null)
                    _txtTotalDeduction54G.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get { return _sprCGDeduction54G; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54G_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54G_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54G_MouseDown;
                EventHandler enterHandler = sprCGDeduction54G_Enter;
                EventHandler leaveHandler = sprCGDeduction54G_Leave;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Advance -= advanceHandler;
                    _sprCGDeduction54G.Change -= changeHandler;
                    _sprCGDeduction54G.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54G.Enter -= enterHandler;
                    _sprCGDeduction54G.Leave -= leaveHandler;
                }
                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Advance += advanceHandler;
                    _sprCGDeduction54G.Change += changeHandler;
                    _sprCGDeduction54G.MouseDown += mouseDownHandler;
                    _sprCGDeduction54G.Enter += enterHandler;
                    _sprCGDeduction54G.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction54GA
        {
            get { return _txtTotalDeduction54GA; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction54GA != null)
                    _txtTotalDeduction54GA.TextChanged -= handler;
                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA != null)
                    _txtTotalDeduction54GA.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get { return _sprCGDeduction54GA; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction54GA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction54GA_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction54GA_MouseDown;
                EventHandler enterHandler = sprCGDeduction54GA_Enter;
                EventHandler leaveHandler = sprCGDeduction54GA_Leave;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Advance -= advanceHandler;
                    _sprCGDeduction54GA.Change -= changeHandler;
                    _sprCGDeduction54GA.MouseDown -= mouseDownHandler;
                    _sprCGDeduction54GA.Enter -= enterHandler;
                    _sprCGDeduction54GA.Leave -= leaveHandler;
                }
                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Advance += advanceHandler;
                    _sprCGDeduction54GA.Change += changeHandler;
                    _sprCGDeduction54GA.MouseDown += mouseDownHandler;
                    _sprCGDeduction54GA.Enter += enterHandler;
                    _sprCGDeduction54GA.Leave += leaveHandler;
                }
            }
        }
        internal virtual TextBox txtTotalDeduction115F
        {
            get { return _txtTotalDeduction115F; }
            set
            {
                EventHandler handler = txtTotalDeduction54_TextChanged;
                if (_txtTotalDeduction115F != null)
                    _txtTotalDeduction115F.TextChanged -= handler;
                _txtTotalDeduction115F = value;
                if (_txtTotalDeduction115F != null)
                    _txtTotalDeduction115F.TextChanged += handler;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
        {
            get { return _sprCGDeduction115F; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprCGDeduction115F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprCGDeduction115F_Change;
                MouseEventHandler mouseDownHandler = sprCGDeduction115F_MouseDown;
                EventHandler enterHandler = sprCGDeduction115F_Enter;
                EventHandler leaveHandler = sprCGDeduction115F_Leave;
                if (_sprCGDeduction115F != null)
                {
                    _sprCGDeduction115F.Advance -= advanceHandler;
                    _sprCGDeduction115F.Change -= changeHandler;
                    _sprCGDeduction115F.MouseDown -= mouseDownHandler;
                    _sprCGDeduction115F.Enter -= enterHandler;
                    _sprCGDeduction115F.Leave -= leaveHandler;
                }
                _sprCGDeduction115F = value;
                if (_sprCGDeduction115F != null)
                {
                    _sprCGDeduction115F.Advance += advanceHandler;
                    _sprCGDeduction115F.Change += changeHandler;
                    _sprCGDeduction115F.MouseDown += mouseDownHandler;
                    _sprCGDeduction115F.Enter += enterHandler;
                    _sprCGDeduction115F.Leave += leaveHandler;
                }
            }
        }
    }
}

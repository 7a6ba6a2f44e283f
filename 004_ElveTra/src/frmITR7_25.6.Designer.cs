using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
{
    private System.Windows.Forms.ComboBox _cboChangeInAccounting;

    internal virtual System.Windows.Forms.ComboBox cboChangeInAccounting
    {
        get
        {
            return _cboChangeInAccounting;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboChangeInAccounting = value;
        }
    }

    private System.Windows.Forms.ComboBox _cboAccountingMethod;

    internal virtual System.Windows.Forms.ComboBox cboAccountingMethod
    {
        get
        {
            return _cboAccountingMethod;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboAccountingMethod = value;
        }
    }

    private System.Windows.Forms.TextBox _txtNoOfBranches;

    internal virtual System.Windows.Forms.TextBox txtNoOfBranches
    {
        get
        {
            return _txtNoOfBranches;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtNoOfBranches = value;
        }
    }

    private System.Windows.Forms.TabPage _TabPage14;

    internal virtual System.Windows.Forms.TabPage TabPage14
    {
        get
        {
            return _TabPage14;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage14 = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

    internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
    {
        get
        {
            return _sprCurrYearSetoff;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_sprCurrYearSetoff != null)
            {
                _sprCurrYearSetoff.Change -= sprCurrYearSetoff_Change;
            }
            _sprCurrYearSetoff = value;
            if (_sprCurrYearSetoff != null)
            {
                _sprCurrYearSetoff.Change += sprCurrYearSetoff_Change;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
    {
        get
        {
            return _sprCurrYearSetoff_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprCurrYearSetoff_Sheet1 = value;
        }
    }

    private System.Windows.Forms.Label _Label590;

    internal virtual System.Windows.Forms.Label Label590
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

    private System.Windows.Forms.Label _Label48;

    internal virtual System.Windows.Forms.Label Label48
    {
        get
        {
            return _Label48;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label48 = value;
        }
    }

    private System.Windows.Forms.Label _Label49;

    internal virtual System.Windows.Forms.Label Label49
    {
        get
        {
            return _Label49;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label49 = value;
        }
    }

    private System.Windows.Forms.Label _Label50;

    internal virtual System.Windows.Forms.Label Label50
    {
        get
        {
            return _Label50;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label50 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtIncChargableSal;

    internal virtual System.Windows.Forms.TextBox txtIncChargableSal
    {
        get
        {
            return _txtIncChargableSal;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtIncChargableSal = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotalTDS16;

    internal virtual System.Windows.Forms.TextBox txtTotalTDS16
    {
        get
        {
            return _txtTotalTDS16;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalTDS16 = value;
        }
    }

    private System.Windows.Forms.Label _Label604;

    internal virtual System.Windows.Forms.Label Label604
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

    private System.Windows.Forms.Label _Label605;

    internal virtual System.Windows.Forms.Label Label605
    {
        get
        {
            return _Label605;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label605 = value;
        }
    }

    private System.Windows.Forms.Label _Label606;

    internal virtual System.Windows.Forms.Label Label606
    {
        get
        {
            return _Label606;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label606 = value;
        }
    }

    private System.Windows.Forms.Label _Label607;

    internal virtual System.Windows.Forms.Label Label607
    {
        get
        {
            return _Label607;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label607 = value;
        }
    }

    private System.Windows.Forms.Label _Label608;

    internal virtual System.Windows.Forms.Label Label608
    {
        get
        {
            return _Label608;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label608 = value;
        }
    }

    private System.Windows.Forms.Label _Label609;

    internal virtual System.Windows.Forms.Label Label609
    {
        get
        {
            return _Label609;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label609 = value;
        }
    }

    private System.Windows.Forms.Label _Label610;

    internal virtual System.Windows.Forms.Label Label610
    {
        get
        {
            return _Label610;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label610 = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprTDS16;

    internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
    {
        get
        {
            return _sprTDS16;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_sprTDS16 != null)
            {
                ((System.Windows.Forms.Control)_sprTDS16).MouseDown -= sprTDS16_MouseDown;
            }
            _sprTDS16 = value;
            if (_sprTDS16 != null)
            {
                ((System.Windows.Forms.Control)_sprTDS16).MouseDown += sprTDS16_MouseDown;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
    {
        get
        {
            return _sprTDS16_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprTDS16_Sheet1 = value;
        }
    }

    private System.Windows.Forms.Label _Label611;

    internal virtual System.Windows.Forms.Label Label611
    {
        get
        {
            return _Label611;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label611 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotalSATax;

    internal virtual System.Windows.Forms.TextBox txtTotalSATax
    {
        get
        {
            return _txtTotalSATax;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalSATax = value;
        }
    }

    private System.Windows.Forms.Label _Label616;

    internal virtual System.Windows.Forms.Label Label616
    {
        get
        {
            return _Label616;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label616 = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

    internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
    {
        get
        {
            return _sprAdvanceTax;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_sprAdvanceTax != null)
            {
                _sprAdvanceTax.Advance -= sprAdvanceTax_Advance;
                _sprAdvanceTax.Change -= sprAdvanceTax_Change;
                ((System.Windows.Forms.Control)_sprAdvanceTax).MouseDown -= sprAdvanceTax_MouseDown;
            }
            _sprAdvanceTax = value;
            if (_sprAdvanceTax != null)
            {
                _sprAdvanceTax.Advance += sprAdvanceTax_Advance;
                _sprAdvanceTax.Change += sprAdvanceTax_Change;
                ((System.Windows.Forms.Control)_sprAdvanceTax).MouseDown += sprAdvanceTax_MouseDown;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
    {
        get
        {
            return _sprAdvanceTax_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprAdvanceTax_Sheet1 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtSellerTDS;

    internal virtual System.Windows.Forms.TextBox txtSellerTDS
    {
        get
        {
            return _txtSellerTDS;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_txtSellerTDS != null)
            {
                _txtSellerTDS.TextChanged -= txtSellerTDS_TextChanged;
            }
            _txtSellerTDS = value;
            if (_txtSellerTDS != null)
            {
                _txtSellerTDS.TextChanged += txtSellerTDS_TextChanged;
            }
        }
    }

    private System.Windows.Forms.Label _Label614;

    internal virtual System.Windows.Forms.Label Label614
    {
        get
        {
            return _Label614;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label614 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTDS16A;

    internal virtual System.Windows.Forms.TextBox txtTDS16A
    {
        get
        {
            return _txtTDS16A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_txtTDS16A != null)
            {
                _txtTDS16A.TextChanged -= txtTDS16A_TextChanged;
            }
            _txtTDS16A = value;
            if (_txtTDS16A != null)
            {
                _txtTDS16A.TextChanged += txtTDS16A_TextChanged;
            }
        }
    }

    private System.Windows.Forms.Label _Label615;

    internal virtual System.Windows.Forms.Label Label615
    {
        get
        {
            return _Label615;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label615 = value;
        }
    }

    private System.Windows.Forms.Label _Label617;

    internal virtual System.Windows.Forms.Label Label617
    {
        get
        {
            return _Label617;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label617 = value;
        }
    }

    private System.Windows.Forms.Label _Label618;

    internal virtual System.Windows.Forms.Label Label618
    {
        get
        {
            return _Label618;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label618 = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprTCS;

    internal virtual FarPoint.Win.Spread.FpSpread sprTCS
    {
        get
        {
            return _sprTCS;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_sprTCS != null)
            {
                _sprTCS.Advance -= sprTCS_Advance;
                _sprTCS.Change -= sprTCS_Change;
                ((System.Windows.Forms.Control)_sprTCS).MouseDown -= sprTCS_MouseDown;
                ((System.Windows.Forms.Control)_sprTCS).Enter -= sprTCS_Enter;
                ((System.Windows.Forms.Control)_sprTCS).Leave -= sprTCS_Leave;
                _sprTCS.ComboCloseUp -= sprTCS_ComboCloseUp;
                _sprTCS.EditChange -= sprTCS_EditChange;
            }
            _sprTCS = value;
            if (_sprTCS != null)
            {
                _sprTCS.Advance += sprTCS_Advance;
                _sprTCS.Change += sprTCS_Change;
                ((System.Windows.Forms.Control)_sprTCS).MouseDown += sprTCS_MouseDown;
                ((System.Windows.Forms.Control)_sprTCS).Enter += sprTCS_Enter;
                ((System.Windows.Forms.Control)_sprTCS).Leave += sprTCS_Leave;
                _sprTCS.ComboCloseUp += sprTCS_ComboCloseUp;
                _sprTCS.EditChange += sprTCS_EditChange;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
    {
        get
        {
            return _sprTCS_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprTCS_Sheet1 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotalTCS;

    internal virtual System.Windows.Forms.TextBox txtTotalTCS
    {
        get
        {
            return _txtTotalTCS;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_txtTotalTCS != null)
            {
                _txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
            }
            _txtTotalTCS = value;
            if (_txtTotalTCS != null)
            {
                _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
            }
        }
    }

    private System.Windows.Forms.Label _Label619;

    internal virtual System.Windows.Forms.Label Label619
    {
        get
        {
            return _Label619;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label619 = value;
        }
    }

    private System.Windows.Forms.Label _Label620;

    internal virtual System.Windows.Forms.Label Label620
    {
        get
        {
            return _Label620;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label620 = value;
        }
    }

    private System.Windows.Forms.TabPage _TabPage17;

    internal virtual System.Windows.Forms.TabPage TabPage17
    {
        get
        {
            return _TabPage17;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage17 = value;
        }
    }

    private System.Windows.Forms.TabPage _TabPage18;

    internal virtual System.Windows.Forms.TabPage TabPage18
    {
        get
        {
            return _TabPage18;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage18 = value;
        }
    }

    private System.Windows.Forms.ComboBox _cboTR;

    internal virtual System.Windows.Forms.ComboBox cboTR
    {
        get
        {
            return _cboTR;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboTR = value;
        }
    }

    private System.Windows.Forms.Label _Label60;

    internal virtual System.Windows.Forms.Label Label60
    {
        get
        {
            return _Label60;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label60 = value;
        }
    }

    private System.Windows.Forms.Label _Label80;

    internal virtual System.Windows.Forms.Label Label80
    {
        get
        {
            return _Label80;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label80 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotalTaxRefund;

    internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
    {
        get
        {
            return _txtTotalTaxRefund;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalTaxRefund = value;
        }
    }

    private System.Windows.Forms.Label _Label81;

    internal virtual System.Windows.Forms.Label Label81
    {
        get
        {
            return _Label81;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label81 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTaxReliefAY;

    internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
    {
        get
        {
            return _txtTaxReliefAY;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTaxReliefAY = value;
        }
    }

    private System.Windows.Forms.Label _Label82;

    internal virtual System.Windows.Forms.Label Label82
    {
        get
        {
            return _Label82;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label82 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTxReliefUS90A;

    internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
    {
        get
        {
            return _txtTxReliefUS90A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTxReliefUS90A = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotTaxOnFSI;

    internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
    {
        get
        {
            return _txtTotTaxOnFSI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotTaxOnFSI = value;
        }
    }

    private System.Windows.Forms.Label _Label83;

    internal virtual System.Windows.Forms.Label Label83
    {
        get
        {
            return _Label83;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label83 = value;
        }
    }

    private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

    internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
    {
        get
        {
            return _txtTotIncDTANotAppl;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_txtTotIncDTANotAppl != null)
            {
                _txtTotIncDTANotAppl.TextChanged -= txtTotIncDTANotAppl_TextChanged;
            }
            _txtTotIncDTANotAppl = value;
            if (_txtTotIncDTANotAppl != null)
            {
                _txtTotIncDTANotAppl.TextChanged += txtTotIncDTANotAppl_TextChanged;
            }
        }
    }

    private System.Windows.Forms.TextBox _txtTotIncDTAAppl;

    internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
    {
        get
        {
            return _txtTotIncDTAAppl;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_txtTotIncDTAAppl != null)
            {
                _txtTotIncDTAAppl.TextChanged -= txtTotIncDTAAppl_TextChanged;
            }
            _txtTotIncDTAAppl = value;
            if (_txtTotIncDTAAppl != null)
            {
                _txtTotIncDTAAppl.TextChanged += txtTotIncDTAAppl_TextChanged;
            }
        }
    }

    private System.Windows.Forms.Label _Label84;

    internal virtual System.Windows.Forms.Label Label84
    {
        get
        {
            return _Label84;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label84 = value;
        }
    }

    private System.Windows.Forms.Label _Label621;

    internal virtual System.Windows.Forms.Label Label621
    {
        get
        {
            return _Label621;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label621 = value;
        }
    }

    private System.Windows.Forms.Label _Label622;

    internal virtual System.Windows.Forms.Label Label622
    {
        get
        {
            return _Label622;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label622 = value;
        }
    }

    private System.Windows.Forms.TabPage _TabPage19;

    internal virtual System.Windows.Forms.TabPage TabPage19
    {
        get
        {
            return _TabPage19;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage19 = value;
        }
    }

    private System.Windows.Forms.Label _Label630;

    internal virtual System.Windows.Forms.Label Label630
    {
        get
        {
            return _Label630;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label630 = value;
        }
    }

    private System.Windows.Forms.TabPage _TabPage20;

    internal virtual System.Windows.Forms.TabPage TabPage20
    {
        get
        {
            return _TabPage20;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage20 = value;
        }
    }

    private System.Windows.Forms.Label _Label631;

    internal virtual System.Windows.Forms.Label Label631
    {
        get
        {
            return _Label631;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label631 = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprSchBP;

    internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
    {
        get
        {
            return _sprSchBP;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if (_sprSchBP != null)
            {
                _sprSchBP.Change -= sprSchBP_Change;
                _sprSchBP.ButtonClicked -= sprSchBP_ButtonClicked;
            }
            _sprSchBP = value;
            if (_sprSchBP != null)
            {
                _sprSchBP.Change += sprSchBP_Change;
                _sprSchBP.ButtonClicked += sprSchBP_ButtonClicked;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
    {
        get
        {
            return _sprSchBP_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchBP_Sheet1 = value;
        }
    }

    private System.Windows.Forms.Label _Label633;

    internal virtual System.Windows.Forms.Label Label633
    {
        get
        {
            return _Label633;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label633 = value;
        }
    }
    }
}

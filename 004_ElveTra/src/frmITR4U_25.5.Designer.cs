using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
namespace ElveTra;
public partial class frmITR4U_25 : Form
{
    private TextBox _txtIncreliefus89AOS;

    internal virtual TextBox txtIncreliefus89AOS
    {
        get
        {
            return _txtIncreliefus89AOS;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtDed57iia_TextChanged;
            if (_txtIncreliefus89AOS is not null)
            {
                _txtIncreliefus89AOS.TextChanged -= eventHandler;
            }

            _txtIncreliefus89AOS = value;
            if (_txtIncreliefus89AOS is not null)
            {
                _txtIncreliefus89AOS.TextChanged += eventHandler;
            }
        }
    }

    private Label _Label183;

    internal virtual Label Label183
    {
        get
        {
            return _Label183;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label183 = value;
        }
    }

    private ComboBox _cboNewTaxRegime;

    internal virtual ComboBox cboNewTaxRegime
    {
        get
        {
            return _cboNewTaxRegime;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboNewTaxRegime = value;
        }
    }

    private Label _lblITR4;

    internal virtual Label lblITR4
    {
        get
        {
            return _lblITR4;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lblITR4 = value;
        }
    }

    private Label _lbl10IEA_A;

    internal virtual Label lbl10IEA_A
    {
        get
        {
            return _lbl10IEA_A;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lbl10IEA_A = value;
        }
    }

    private ComboBox _cboOutNewTax;

    internal virtual ComboBox cboOutNewTax
    {
        get
        {
            return _cboOutNewTax;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = cboOutNewTax_SelectedIndexChanged;
            if (_cboOutNewTax is not null)
            {
                _cboOutNewTax.SelectedIndexChanged -= eventHandler;
            }

            _cboOutNewTax = value;
            if (_cboOutNewTax is not null)
            {
                _cboOutNewTax.SelectedIndexChanged += eventHandler;
            }
        }
    }

    private Label _Label1;

    internal virtual Label Label1
    {
        get
        {
            return _Label1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label1 = value;
        }
    }

    private TextBox _txtForm10IEAAckNo;

    internal virtual TextBox txtForm10IEAAckNo
    {
        get
        {
            return _txtForm10IEAAckNo;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtForm10IEAAckNo = value;
        }
    }

    private MaskedTextBox _mskForm10IEADate;

    internal virtual MaskedTextBox mskForm10IEADate
    {
        get
        {
            return _mskForm10IEADate;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskForm10IEADate = value;
        }
    }

    private Label _Label173;

    internal virtual Label Label173
    {
        get
        {
            return _Label173;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label173 = value;
        }
    }

    private TextBox _txtGTO44ADACash;

    internal virtual TextBox txtGTO44ADACash
    {
        get
        {
            return _txtGTO44ADACash;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtGTO44ADAOther_TextChanged;
            if (_txtGTO44ADACash is not null)
            {
                _txtGTO44ADACash.TextChanged -= eventHandler;
            }

            _txtGTO44ADACash = value;
            if (_txtGTO44ADACash is not null)
            {
                _txtGTO44ADACash.TextChanged += eventHandler;
            }
        }
    }

    private Label _Label186;

    internal virtual Label Label186
    {
        get
        {
            return _Label186;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label186 = value;
        }
    }

    private Label _Label187;

    internal virtual Label Label187
    {
        get
        {
            return _Label187;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label187 = value;
        }
    }

    private TextBox _txtGTO44ADAOther;

    internal virtual TextBox txtGTO44ADAOther
    {
        get
        {
            return _txtGTO44ADAOther;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtGTO44ADAOther_TextChanged;
            if (_txtGTO44ADAOther is not null)
            {
                _txtGTO44ADAOther.TextChanged -= eventHandler;
            }

            _txtGTO44ADAOther = value;
            if (_txtGTO44ADAOther is not null)
            {
                _txtGTO44ADAOther.TextChanged += eventHandler;
            }
        }
    }

    private TextBox _txtGTO44ADAaccount;

    internal virtual TextBox txtGTO44ADAaccount
    {
        get
        {
            return _txtGTO44ADAaccount;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtGTO44ADAOther_TextChanged;
            if (_txtGTO44ADAaccount is not null)
            {
                _txtGTO44ADAaccount.TextChanged -= eventHandler;
            }

            _txtGTO44ADAaccount = value;
            if (_txtGTO44ADAaccount is not null)
            {
                _txtGTO44ADAaccount.TextChanged += eventHandler;
            }
        }
    }

    private Label _Label188;

    internal virtual Label Label188
    {
        get
        {
            return _Label188;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label188 = value;
        }
    }

    private TextBox _txtGTOCash;

    internal virtual TextBox txtGTOCash
    {
        get
        {
            return _txtGTOCash;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtGTOother_TextChanged;
            if (_txtGTOCash is not null)
            {
                _txtGTOCash.TextChanged -= eventHandler;
            }

            _txtGTOCash = value;
            if (_txtGTOCash is not null)
            {
                _txtGTOCash.TextChanged += eventHandler;
            }
        }
    }

    private Label _Label174;

    internal virtual Label Label174
    {
        get
        {
            return _Label174;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label174 = value;
        }
    }

    private Label _Label189;

    internal virtual Label Label189
    {
        get
        {
            return _Label189;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label189 = value;
        }
    }

    private PictureBox _piclocknewregime;

    internal virtual PictureBox piclocknewregime
    {
        get
        {
            return _piclocknewregime;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = piclocknewregime_Click;
            if (_piclocknewregime is not null)
            {
                _piclocknewregime.Click -= eventHandler;
            }

            _piclocknewregime = value;
            if (_piclocknewregime is not null)
            {
                _piclocknewregime.Click += eventHandler;
            }
        }
    }

    private Label _Label480;

    internal virtual Label Label480
    {
        get
        {
            return _Label480;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label480 = value;
        }
    }

    private FpSpread _spr80U;

    internal virtual FpSpread spr80U
    {
        get
        {
            return _spr80U;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceEventHandler = spr80U_Advance;
            EventHandler eventHandler = spr80U_Enter;
            EventHandler eventHandler1 = spr80U_Leave;
            MouseEventHandler mouseEventHandler = spr80U_MouseDown;
            if (_spr80U is not null)
            {
                _spr80U.Advance -= advanceEventHandler;
                _spr80U.Enter -= eventHandler;
                _spr80U.Leave -= eventHandler1;
                _spr80U.MouseDown -= mouseEventHandler;
            }

            _spr80U = value;
            if (_spr80U is not null)
            {
                _spr80U.Advance += advanceEventHandler;
                _spr80U.Enter += eventHandler;
                _spr80U.Leave += eventHandler1;
                _spr80U.MouseDown += mouseEventHandler;
            }
        }
    }

    private SheetView _spr80U_Sheet1;

    internal virtual SheetView spr80U_Sheet1
    {
        get
        {
            return _spr80U_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80U_Sheet1 = value;
        }
    }

    private Label _Label474;

    internal virtual Label Label474
    {
        get
        {
            return _Label474;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label474 = value;
        }
    }

    private FpSpread _spr80DD;

    internal virtual FpSpread spr80DD
    {
        get
        {
            return _spr80DD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceEventHandler = spr80DD_Advance;
            EventHandler eventHandler = spr80DD_Enter;
            EventHandler eventHandler1 = spr80DD_Leave;
            MouseEventHandler mouseEventHandler = spr80DD_MouseDown;
            if (_spr80DD is not null)
            {
                _spr80DD.Advance -= advanceEventHandler;
                _spr80DD.Enter -= eventHandler;
                _spr80DD.Leave -= eventHandler1;
                _spr80DD.MouseDown -= mouseEventHandler;
            }

            _spr80DD = value;
            if (_spr80DD is not null)
            {
                _spr80DD.Advance += advanceEventHandler;
                _spr80DD.Enter += eventHandler;
                _spr80DD.Leave += eventHandler1;
                _spr80DD.MouseDown += mouseEventHandler;
            }
        }
    }

    private SheetView _spr80DD_Sheet1;

    internal virtual SheetView spr80DD_Sheet1
    {
        get
        {
            return _spr80DD_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80DD_Sheet1 = value;
        }
    }

    private TextBox _txt80GGCOther;

    internal virtual TextBox txt80GGCOther
    {
        get
        {
            return _txt80GGCOther;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80GGCOther = value;
        }
    }

    private TextBox _txt80GGCCash;

    internal virtual TextBox txt80GGCCash
    {
        get
        {
            return _txt80GGCCash;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80GGCCash = value;
        }
    }

    private TextBox _txt80GGCeligibleamt;

    internal virtual TextBox txt80GGCeligibleamt
    {
        get
        {
            return _txt80GGCeligibleamt;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80GGCeligibleamt = value;
        }
    }

    private TextBox _txt80GGCTotal;

    internal virtual TextBox txt80GGCTotal
    {
        get
        {
            return _txt80GGCTotal;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80GGCTotal = value;
        }
    }

    private Label _Label473;

    internal virtual Label Label473
    {
        get
        {
            return _Label473;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label473 = value;
        }
    }

    private FpSpread _spr80GGC;

    internal virtual FpSpread spr80GGC
    {
        get
        {
            return _spr80GGC;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler advanceEventHandler = spr80GGC_Advance;
            MouseEventHandler mouseEventHandler = spr80GGC_MouseDown;
            EventHandler eventHandler = spr80GGC_Leave;
            EventHandler eventHandler1 = spr80GGC_Enter;
            ChangeEventHandler changeEventHandler = spr80GGC_Change;
            if (_spr80GGC is not null)
            {
                _spr80GGC.Advance -= advanceEventHandler;
                _spr80GGC.MouseDown -= mouseEventHandler;
                _spr80GGC.Leave -= eventHandler;
                _spr80GGC.Enter -= eventHandler1;
                _spr80GGC.Change -= changeEventHandler;
            }

            _spr80GGC = value;
            if (_spr80GGC is not null)
            {
                _spr80GGC.Advance += advanceEventHandler;
                _spr80GGC.MouseDown += mouseEventHandler;
                _spr80GGC.Leave += eventHandler;
                _spr80GGC.Enter += eventHandler1;
                _spr80GGC.Change += changeEventHandler;
            }
        }
    }

    private SheetView _spr80GGC_Sheet1;

    internal virtual SheetView spr80GGC_Sheet1
    {
        get
        {
            return _spr80GGC_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80GGC_Sheet1 = value;
        }
    }

    private ComboBox _cboITRDueDate;

    internal virtual ComboBox cboITRDueDate
    {
        get
        {
            return _cboITRDueDate;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboITRDueDate = value;
        }
    }

    private Label _Label466;

    internal virtual Label Label466
    {
        get
        {
            return _Label466;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label466 = value;
        }
    }

    private TextBox _txtGTO44AD;

    internal virtual TextBox txtGTO44AD
    {
        get
        {
            return _txtGTO44AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtGTO44AD = value;
        }
    }

    private CheckBox _chkprintdate;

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

    private CheckBox _ChkuploadITR;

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

    private CheckBox _chkPDF;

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

    private Label _Label184;

    internal virtual Label Label184
    {
        get
        {
            return _Label184;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label184 = value;
        }
    }

    private TextBox _txtLTCG112A;

    internal virtual TextBox txtLTCG112A
    {
        get
        {
            return _txtLTCG112A;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtBusinessIncome_TextChanged;
            EventHandler eventHandler1 = txtTotalDeduction_TextChanged;
            EventHandler eventHandler2 = txtLTCG112A_TextChanged;
            if (_txtLTCG112A is not null)
            {
                _txtLTCG112A.TextChanged -= eventHandler;
                _txtLTCG112A.TextChanged -= eventHandler1;
                _txtLTCG112A.TextChanged -= eventHandler2;
            }

            _txtLTCG112A = value;
            if (_txtLTCG112A is not null)
            {
                _txtLTCG112A.TextChanged += eventHandler;
                _txtLTCG112A.TextChanged += eventHandler1;
                _txtLTCG112A.TextChanged += eventHandler2;
            }
        }
    }

    private TextBox _txtCGCost;

    internal virtual TextBox txtCGCost
    {
        get
        {
            return _txtCGCost;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtCGCost = value;
        }
    }

    private TextBox _txtCGSale;

    internal virtual TextBox txtCGSale
    {
        get
        {
            return _txtCGSale;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtCGSale = value;
        }
    }

    private Label _Label190;

    internal virtual Label Label190
    {
        get
        {
            return _Label190;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label190 = value;
        }
    }

    private Label _Label191;

    internal virtual Label Label191
    {
        get
        {
            return _Label191;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label191 = value;
        }
    }

    private Label _Label192;

    internal virtual Label Label192
    {
        get
        {
            return _Label192;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label192 = value;
        }
    }

    private Label _Label193;

    internal virtual Label Label193
    {
        get
        {
            return _Label193;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label193 = value;
        }
    }

    private Label _lbl10IEA_C;

    internal virtual Label lbl10IEA_C
    {
        get
        {
            return _lbl10IEA_C;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lbl10IEA_C = value;
        }
    }

    private Label _lbl10IEA_B;

    internal virtual Label lbl10IEA_B
    {
        get
        {
            return _lbl10IEA_B;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _lbl10IEA_B = value;
        }
    }

    private TextBox _txtForm10IEAAckNo3;

    internal virtual TextBox txtForm10IEAAckNo3
    {
        get
        {
            return _txtForm10IEAAckNo3;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtForm10IEAAckNo3 = value;
        }
    }

    private MaskedTextBox _mskForm10IEADate3;

    internal virtual MaskedTextBox mskForm10IEADate3
    {
        get
        {
            return _mskForm10IEADate3;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskForm10IEADate3 = value;
        }
    }

    private Label _Label198;

    internal virtual Label Label198
    {
        get
        {
            return _Label198;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label198 = value;
        }
    }

    private ComboBox _cbo3;

    internal virtual ComboBox cbo3
    {
        get
        {
            return _cbo3;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cbo3 = value;
        }
    }

    private Label _Label199;

    internal virtual Label Label199
    {
        get
        {
            return _Label199;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label199 = value;
        }
    }

    private TextBox _txtForm10IEAAckNo2;

    internal virtual TextBox txtForm10IEAAckNo2
    {
        get
        {
            return _txtForm10IEAAckNo2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtForm10IEAAckNo2 = value;
        }
    }

    private MaskedTextBox _mskForm10IEADate2;

    internal virtual MaskedTextBox mskForm10IEADate2
    {
        get
        {
            return _mskForm10IEADate2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskForm10IEADate2 = value;
        }
    }

    private Label _Label196;

    internal virtual Label Label196
    {
        get
        {
            return _Label196;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label196 = value;
        }
    }

    private ComboBox _cbo2;

    internal virtual ComboBox cbo2
    {
        get
        {
            return _cbo2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cbo2 = value;
        }
    }

    private Label _Label197;

    internal virtual Label Label197
    {
        get
        {
            return _Label197;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label197 = value;
        }
    }

    private TextBox _txtForm10IEAAckNo1;

    internal virtual TextBox txtForm10IEAAckNo1
    {
        get
        {
            return _txtForm10IEAAckNo1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtForm10IEAAckNo1 = value;
        }
    }
}

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR2U_25 : Form
{
    [CompilerGenerated]
    [AccessedThroughProperty("sprITR2Sch5A")]
    private FpSpread _sprITR2Sch5A;

    [CompilerGenerated]
    [AccessedThroughProperty("sprITR2Sch5A_Sheet1")]
    private SheetView _sprITR2Sch5A_Sheet1;

    [CompilerGenerated]
    [AccessedThroughProperty("grbCoOwnProperty")]
    private GroupBox _grbCoOwnProperty;

    [CompilerGenerated]
    [AccessedThroughProperty("sprITR2CoOwnerProp")]
    private FpSpread _sprITR2CoOwnerProp;

    [CompilerGenerated]
    [AccessedThroughProperty("sprITR2CoOwnerProp_Sheet1")]
    private SheetView _sprITR2CoOwnerProp_Sheet1;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTotalElgDonation")]
    private TextBox _txtTotalElgDonation;

    [CompilerGenerated]
    [AccessedThroughProperty("txtIncChargableSal")]
    private TextBox _txtIncChargableSal;

    [CompilerGenerated]
    [AccessedThroughProperty("Label221")]
    private Label _Label221;

    [CompilerGenerated]
    [AccessedThroughProperty("Label219")]
    private Label _Label219;

    [CompilerGenerated]
    [AccessedThroughProperty("Label218")]
    private Label _Label218;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTotalTaxRefund")]
    private TextBox _txtTotalTaxRefund;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTaxReliefAY")]
    private TextBox _txtTaxReliefAY;

    [CompilerGenerated]
    [AccessedThroughProperty("cboYNOutsideIndia")]
    private ComboBox _cboYNOutsideIndia;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTxReliefUS90A")]
    private TextBox _txtTxReliefUS90A;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTotTaxOnFSI")]
    private TextBox _txtTotTaxOnFSI;

    [CompilerGenerated]
    [AccessedThroughProperty("txtSTCGAppRate")]
    private TextBox _txtSTCGAppRate;

    [CompilerGenerated]
    [AccessedThroughProperty("Label222")]
    private Label _Label222;

    [CompilerGenerated]
    [AccessedThroughProperty("txtTaxPybleOnRebate")]
    private TextBox _txtTaxPybleOnRebate;

    [CompilerGenerated]
    [AccessedThroughProperty("txtRebate87A")]
    private TextBox _txtRebate87A;

    [CompilerGenerated]
    [AccessedThroughProperty("Label226")]
    private Label _Label226;

    [CompilerGenerated]
    [AccessedThroughProperty("Label225")]
    private Label _Label225;

    [CompilerGenerated]
    [AccessedThroughProperty("txtSurcharge")]
    private TextBox _txtSurcharge;

    [CompilerGenerated]
    [AccessedThroughProperty("Label227")]
    private Label _Label227;

    [CompilerGenerated]
    [AccessedThroughProperty("Label232")]
    private Label _Label232;

    [CompilerGenerated]
    [AccessedThroughProperty("txtIncChrgAtSpecialRate")]
    private TextBox _txtIncChrgAtSpecialRate;

    [CompilerGenerated]
    [AccessedThroughProperty("txtWinningFromLotteries")]
    private TextBox _txtWinningFromLotteries;

    [CompilerGenerated]
    [AccessedThroughProperty("Label233")]
    private Label _Label233;

    [CompilerGenerated]
    [AccessedThroughProperty("TabPage15")]
    private TabPage _TabPage15;

    [CompilerGenerated]
    [AccessedThroughProperty("TabPage16")]
    private TabPage _TabPage16;

    [CompilerGenerated]
    [AccessedThroughProperty("lblFillFrom")]
    private Label _lblFillFrom;

    [CompilerGenerated]
    [AccessedThroughProperty("TabPage1")]
    private TabPage _TabPage1;

    [CompilerGenerated]
    [AccessedThroughProperty("cboCountry")]
    private ComboBox _cboCountry;

    [CompilerGenerated]
    [AccessedThroughProperty("txtEmail2")]
    private TextBox _txtEmail2;

    [CompilerGenerated]
    [AccessedThroughProperty("cboCivilCode")]
    private ComboBox _cboCivilCode;

    [CompilerGenerated]
    [AccessedThroughProperty("Label33")]
    private Label _Label33;

    [CompilerGenerated]
    [AccessedThroughProperty("Label192")]
    private Label _Label192;

    [CompilerGenerated]
    [AccessedThroughProperty("mskReprPAN")]
    private TextBox _mskReprPAN;

    [CompilerGenerated]
    [AccessedThroughProperty("txtReprAddress")]
    private TextBox _txtReprAddress;

    [CompilerGenerated]
    [AccessedThroughProperty("Label191")]
    private Label _Label191;

    [CompilerGenerated]
    [AccessedThroughProperty("txtReprName")]
    private TextBox _txtReprName;

    [CompilerGenerated]
    [AccessedThroughProperty("Label32")]
    private Label _Label32;

    [CompilerGenerated]
    [AccessedThroughProperty("Label190")]
    private Label _Label190;

    [CompilerGenerated]
    [AccessedThroughProperty("Label31")]
    private Label _Label31;

    [CompilerGenerated]
    [AccessedThroughProperty("cboReturnCode")]
    private ComboBox _cboReturnCode;

    [CompilerGenerated]
    [AccessedThroughProperty("Label30")]
    private Label _Label30;

    [CompilerGenerated]
    [AccessedThroughProperty("Label29")]
    private Label _Label29;

    [CompilerGenerated]
    [AccessedThroughProperty("Label166")]
    private Label _Label166;

    [CompilerGenerated]
    [AccessedThroughProperty("Label28")]
    private Label _Label28;

    [CompilerGenerated]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;

    [CompilerGenerated]
    [AccessedThroughProperty("txtFirstName")]
    private TextBox _txtFirstName;

    [CompilerGenerated]
    [AccessedThroughProperty("Label4")]
    private Label _Label4;

    [CompilerGenerated]
    [AccessedThroughProperty("txtMobileNo2")]
    private TextBox _txtMobileNo2;

    [CompilerGenerated]
    [AccessedThroughProperty("Label5")]
    private Label _Label5;

    [CompilerGenerated]
    [AccessedThroughProperty("mskDOB")]
    private MaskedTextBox _mskDOB;

    [CompilerGenerated]
    [AccessedThroughProperty("txtMiddleName")]
    private TextBox _txtMiddleName;

    [CompilerGenerated]
    [AccessedThroughProperty("txtLastName")]
    private TextBox _txtLastName;

    [CompilerGenerated]
    [AccessedThroughProperty("Label7")]
    private Label _Label7;

    [CompilerGenerated]
    [AccessedThroughProperty("cboStatus")]
    private ComboBox _cboStatus;

    [CompilerGenerated]
    [AccessedThroughProperty("cboResStatus")]
    private ComboBox _cboResStatus;

    [CompilerGenerated]
    [AccessedThroughProperty("Label8")]
    private Label _Label8;

    [CompilerGenerated]
    [AccessedThroughProperty("Label27")]
    private Label _Label27;

    [CompilerGenerated]
    [AccessedThroughProperty("txtPAN")]
    private TextBox _txtPAN;

    [CompilerGenerated]
    [AccessedThroughProperty("mskRetDate")]
    private MaskedTextBox _mskRetDate;

    internal virtual FpSpread sprITR2Sch5A
    {
        [CompilerGenerated]
        get
        {
            return _sprITR2Sch5A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _sprITR2Sch5A = value;
        }
    }

    internal virtual SheetView sprITR2Sch5A_Sheet1
    {
        [CompilerGenerated]
        get
        {
            return _sprITR2Sch5A_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _sprITR2Sch5A_Sheet1 = value;
        }
    }

    internal virtual GroupBox grbCoOwnProperty
    {
        [CompilerGenerated]
        get
        {
            return _grbCoOwnProperty;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _grbCoOwnProperty = value;
        }
    }

    internal virtual FpSpread sprITR2CoOwnerProp
    {
        [CompilerGenerated]
        get
        {
            return _sprITR2CoOwnerProp;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            AdvanceEventHandler value2 = sprITR2CoOwnerProp_Advance;
            MouseEventHandler value3 = sprITR2CoOwnerProp_MouseDown;
            FpSpread fpSpread = _sprITR2CoOwnerProp;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.MouseDown -= value3;
            }

            _sprITR2CoOwnerProp = value;
            fpSpread = _sprITR2CoOwnerProp;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.MouseDown += value3;
            }
        }
    }

    internal virtual SheetView sprITR2CoOwnerProp_Sheet1
    {
        [CompilerGenerated]
        get
        {
            return _sprITR2CoOwnerProp_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _sprITR2CoOwnerProp_Sheet1 = value;
        }
    }

    internal virtual TextBox txtTotalElgDonation
    {
        [CompilerGenerated]
        get
        {
            return _txtTotalElgDonation;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtTotalElgDonation_TextChanged;
            TextBox textBox = _txtTotalElgDonation;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtTotalElgDonation = value;
            textBox = _txtTotalElgDonation;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtIncChargableSal
    {
        [CompilerGenerated]
        get
        {
            return _txtIncChargableSal;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtIncChargableSal = value;
        }
    }

    internal virtual Label Label221
    {
        [CompilerGenerated]
        get
        {
            return _Label221;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label221 = value;
        }
    }

    internal virtual Label Label219
    {
        [CompilerGenerated]
        get
        {
            return _Label219;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label219 = value;
        }
    }

    internal virtual Label Label218
    {
        [CompilerGenerated]
        get
        {
            return _Label218;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label218 = value;
        }
    }

    internal virtual TextBox txtTotalTaxRefund
    {
        [CompilerGenerated]
        get
        {
            return _txtTotalTaxRefund;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtTotalTaxRefund = value;
        }
    }

    internal virtual TextBox txtTaxReliefAY
    {
        [CompilerGenerated]
        get
        {
            return _txtTaxReliefAY;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtTaxReliefAY = value;
        }
    }

    internal virtual ComboBox cboYNOutsideIndia
    {
        [CompilerGenerated]
        get
        {
            return _cboYNOutsideIndia;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboYNOutsideIndia = value;
        }
    }

    internal virtual TextBox txtTxReliefUS90A
    {
        [CompilerGenerated]
        get
        {
            return _txtTxReliefUS90A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtTxReliefUS90A = value;
        }
    }

    internal virtual TextBox txtTotTaxOnFSI
    {
        [CompilerGenerated]
        get
        {
            return _txtTotTaxOnFSI;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtTotTaxOnFSI = value;
        }
    }

    internal virtual TextBox txtSTCGAppRate
    {
        [CompilerGenerated]
        get
        {
            return _txtSTCGAppRate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtSTCG15Per_TextChanged;
            TextBox textBox = _txtSTCGAppRate;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtSTCGAppRate = value;
            textBox = _txtSTCGAppRate;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label222
    {
        [CompilerGenerated]
        get
        {
            return _Label222;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label222 = value;
        }
    }

    internal virtual TextBox txtTaxPybleOnRebate
    {
        [CompilerGenerated]
        get
        {
            return _txtTaxPybleOnRebate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtTaxPybleOnRebate_TextChanged;
            TextBox textBox = _txtTaxPybleOnRebate;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtTaxPybleOnRebate = value;
            textBox = _txtTaxPybleOnRebate;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtRebate87A
    {
        [CompilerGenerated]
        get
        {
            return _txtRebate87A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtRebate87A_TextChanged;
            TextBox textBox = _txtRebate87A;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtRebate87A = value;
            textBox = _txtRebate87A;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label226
    {
        [CompilerGenerated]
        get
        {
            return _Label226;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label226 = value;
        }
    }

    internal virtual Label Label225
    {
        [CompilerGenerated]
        get
        {
            return _Label225;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label225 = value;
        }
    }

    internal virtual TextBox txtSurcharge
    {
        [CompilerGenerated]
        get
        {
            return _txtSurcharge;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtSurcharge_TextChanged;
            EventHandler value3 = txtSurcharge25per_TextChanged;
            TextBox textBox = _txtSurcharge;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
                textBox.TextChanged -= value3;
            }

            _txtSurcharge = value;
            textBox = _txtSurcharge;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
                textBox.TextChanged += value3;
            }
        }
    }

    internal virtual Label Label227
    {
        [CompilerGenerated]
        get
        {
            return _Label227;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label227 = value;
        }
    }

    internal virtual Label Label232
    {
        [CompilerGenerated]
        get
        {
            return _Label232;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label232 = value;
        }
    }

    internal virtual TextBox txtIncChrgAtSpecialRate
    {
        [CompilerGenerated]
        get
        {
            return _txtIncChrgAtSpecialRate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox textBox = _txtIncChrgAtSpecialRate;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtIncChrgAtSpecialRate = value;
            textBox = _txtIncChrgAtSpecialRate;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtWinningFromLotteries
    {
        [CompilerGenerated]
        get
        {
            return _txtWinningFromLotteries;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox textBox = _txtWinningFromLotteries;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtWinningFromLotteries = value;
            textBox = _txtWinningFromLotteries;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label233
    {
        [CompilerGenerated]
        get
        {
            return _Label233;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label233 = value;
        }
    }

    internal virtual TabPage TabPage15
    {
        [CompilerGenerated]
        get
        {
            return _TabPage15;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _TabPage15 = value;
        }
    }

    internal virtual TabPage TabPage16
    {
        [CompilerGenerated]
        get
        {
            return _TabPage16;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _TabPage16 = value;
        }
    }

    internal virtual Label lblFillFrom
    {
        [CompilerGenerated]
        get
        {
            return _lblFillFrom;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _lblFillFrom = value;
        }
    }

    internal virtual TabPage TabPage1
    {
        [CompilerGenerated]
        get
        {
            return _TabPage1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _TabPage1 = value;
        }
    }

    internal virtual ComboBox cboCountry
    {
        [CompilerGenerated]
        get
        {
            return _cboCountry;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboCountry = value;
        }
    }

    internal virtual TextBox txtEmail2
    {
        [CompilerGenerated]
        get
        {
            return _txtEmail2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtEmail2 = value;
        }
    }

    internal virtual ComboBox cboCivilCode
    {
        [CompilerGenerated]
        get
        {
            return _cboCivilCode;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboCivilCode = value;
        }
    }

    internal virtual Label Label33
    {
        [CompilerGenerated]
        get
        {
            return _Label33;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label33 = value;
        }
    }

    internal virtual Label Label192
    {
        [CompilerGenerated]
        get
        {
            return _Label192;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label192 = value;
        }
    }

    internal virtual TextBox mskReprPAN
    {
        [CompilerGenerated]
        get
        {
            return _mskReprPAN;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _mskReprPAN = value;
        }
    }

    internal virtual TextBox txtReprAddress
    {
        [CompilerGenerated]
        get
        {
            return _txtReprAddress;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtReprAddress = value;
        }
    }

    internal virtual Label Label191
    {
        [CompilerGenerated]
        get
        {
            return _Label191;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label191 = value;
        }
    }

    internal virtual TextBox txtReprName
    {
        [CompilerGenerated]
        get
        {
            return _txtReprName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtReprName = value;
        }
    }

    internal virtual Label Label32
    {
        [CompilerGenerated]
        get
        {
            return _Label32;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label32 = value;
        }
    }

    internal virtual Label Label190
    {
        [CompilerGenerated]
        get
        {
            return _Label190;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label190 = value;
        }
    }

    internal virtual Label Label31
    {
        [CompilerGenerated]
        get
        {
            return _Label31;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label31 = value;
        }
    }

    internal virtual ComboBox cboReturnCode
    {
        [CompilerGenerated]
        get
        {
            return _cboReturnCode;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboReturnCode = value;
        }
    }

    internal virtual Label Label30
    {
        [CompilerGenerated]
        get
        {
            return _Label30;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label30 = value;
        }
    }

    internal virtual Label Label29
    {
        [CompilerGenerated]
        get
        {
            return _Label29;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label29 = value;
        }
    }

    internal virtual Label Label166
    {
        [CompilerGenerated]
        get
        {
            return _Label166;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label166 = value;
        }
    }

    internal virtual Label Label28
    {
        [CompilerGenerated]
        get
        {
            return _Label28;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label28 = value;
        }
    }

    internal virtual Label Label1
    {
        [CompilerGenerated]
        get
        {
            return _Label1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = Label1_Click;
            Label label = _Label1;
            if (label != null)
            {
                label.Click -= value2;
            }

            _Label1 = value;
            label = _Label1;
            if (label != null)
            {
                label.Click += value2;
            }
        }
    }

    internal virtual TextBox txtFirstName
    {
        [CompilerGenerated]
        get
        {
            return _txtFirstName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtFirstName_MouseEnter;
            TextBox textBox = _txtFirstName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtFirstName = value;
            textBox = _txtFirstName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }

    internal virtual Label Label4
    {
        [CompilerGenerated]
        get
        {
            return _Label4;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label4 = value;
        }
    }

    internal virtual TextBox txtMobileNo2
    {
        [CompilerGenerated]
        get
        {
            return _txtMobileNo2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtMobileNo2 = value;
        }
    }

    internal virtual Label Label5
    {
        [CompilerGenerated]
        get
        {
            return _Label5;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label5 = value;
        }
    }

    internal virtual MaskedTextBox mskDOB
    {
        [CompilerGenerated]
        get
        {
            return _mskDOB;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _mskDOB = value;
        }
    }

    internal virtual TextBox txtMiddleName
    {
        [CompilerGenerated]
        get
        {
            return _txtMiddleName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtMiddleName_MouseEnter;
            TextBox textBox = _txtMiddleName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtMiddleName = value;
            textBox = _txtMiddleName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }

    internal virtual TextBox txtLastName
    {
        [CompilerGenerated]
        get
        {
            return _txtLastName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtLastName_MouseEnter;
            TextBox textBox = _txtLastName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtLastName = value;
            textBox = _txtLastName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }

    internal virtual Label Label7
    {
        [CompilerGenerated]
        get
        {
            return _Label7;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label7 = value;
        }
    }

    internal virtual ComboBox cboStatus
    {
        [CompilerGenerated]
        get
        {
            return _cboStatus;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = cboStatus_SelectedIndexChanged;
            ComboBox comboBox = _cboStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged -= value2;
            }

            _cboStatus = value;
            comboBox = _cboStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged += value2;
            }
        }
    }

    internal virtual ComboBox cboResStatus
    {
        [CompilerGenerated]
        get
        {
            return _cboResStatus;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = cboResStatus_SelectedIndexChanged;
            ComboBox comboBox = _cboResStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged -= value2;
            }

            _cboResStatus = value;
            comboBox = _cboResStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged += value2;
            }
        }
    }

    internal virtual Label Label8
    {
        [CompilerGenerated]
        get
        {
            return _Label8;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label8 = value;
        }
    }

    internal virtual Label Label27
    {
        [CompilerGenerated]
        get
        {
            return _Label27;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _Label27 = value;
        }
    }

    internal virtual TextBox txtPAN
    {
        [CompilerGenerated]
        get
        {
            return _txtPAN;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtPAN = value;
        }
    }

    internal virtual MaskedTextBox mskRetDate
    {
        [CompilerGenerated]
        get
        {
            return _mskRetDate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _mskRetDate = value;
        }
    }
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR4U_25 : System.Windows.Forms.Form
{
    private Panel _pnlH;

    internal Panel pnlH
    {
        get
        {
            return _pnlH;
        }

        set
        {
            PaintEventHandler __pnlH_Paint = new PaintEventHandler(pnlH_Paint);
            if (_pnlH != null)
            {
                _pnlH.Paint -= __pnlH_Paint;
            }

            _pnlH = value;
            if (_pnlH != null)
            {
                _pnlH.Paint += __pnlH_Paint;
            }
        }
    }

    private TabControl _TabControl1;

    internal TabControl TabControl1
    {
        get
        {
            return _TabControl1;
        }

        set
        {
            DrawItemEventHandler __TabControl1_DrawItem = new DrawItemEventHandler(TabControl1_DrawItem1);
            if (_TabControl1 != null)
            {
                _TabControl1.DrawItem -= __TabControl1_DrawItem;
            }

            _TabControl1 = value;
            if (_TabControl1 != null)
            {
                _TabControl1.DrawItem += __TabControl1_DrawItem;
            }
        }
    }

    private TabPage _TabPage1;

    internal TabPage TabPage1
    {
        get
        {
            return _TabPage1;
        }

        set
        {
            _TabPage1 = value;
        }
    }

    private TabPage _TabPage2;

    internal TabPage TabPage2
    {
        get
        {
            return _TabPage2;
        }

        set
        {
            _TabPage2 = value;
        }
    }

    private Button _btnNext;

    internal Button btnNext
    {
        get
        {
            return _btnNext;
        }

        set
        {
            System.EventHandler __btnNext_Click = new System.EventHandler(btnNext_Click);
            if (_btnNext != null)
            {
                _btnNext.Click -= __btnNext_Click;
            }

            _btnNext = value;
            if (_btnNext != null)
            {
                _btnNext.Click += __btnNext_Click;
            }
        }
    }

    private Button _btnPrev;

    internal Button btnPrev
    {
        get
        {
            return _btnPrev;
        }

        set
        {
            System.EventHandler __btnPrev_Click = new System.EventHandler(btnPrev_Click);
            if (_btnPrev != null)
            {
                _btnPrev.Click -= __btnPrev_Click;
            }

            _btnPrev = value;
            if (_btnPrev != null)
            {
                _btnPrev.Click += __btnPrev_Click;
            }
        }
    }

    private TabPage _TabPage3;

    internal TabPage TabPage3
    {
        get
        {
            return _TabPage3;
        }

        set
        {
            _TabPage3 = value;
        }
    }

    private TabPage _TabPage5;

    internal TabPage TabPage5
    {
        get
        {
            return _TabPage5;
        }

        set
        {
            _TabPage5 = value;
        }
    }

    private TabPage _TabPage6;

    internal TabPage TabPage6
    {
        get
        {
            return _TabPage6;
        }

        set
        {
            _TabPage6 = value;
        }
    }

    private TabPage _TabPage7;

    internal TabPage TabPage7
    {
        get
        {
            return _TabPage7;
        }

        set
        {
            _TabPage7 = value;
        }
    }

    private Label _Label65;

    internal Label Label65
    {
        get
        {
            return _Label65;
        }

        set
        {
            _Label65 = value;
        }
    }

    private Label _Label3;

    internal Label Label3
    {
        get
        {
            return _Label3;
        }

        set
        {
            _Label3 = value;
        }
    }

    private ComboBox _cboStatus;

    internal ComboBox cboStatus
    {
        get
        {
            return _cboStatus;
        }

        set
        {
            System.EventHandler __cboStatus_SelectedIndexChanged = new System.EventHandler(cboStatus_SelectedIndexChanged);
            if (_cboStatus != null)
            {
                _cboStatus.SelectedIndexChanged -= __cboStatus_SelectedIndexChanged;
            }

            _cboStatus = value;
            if (_cboStatus != null)
            {
                _cboStatus.SelectedIndexChanged += __cboStatus_SelectedIndexChanged;
            }
        }
    }

    private Label _Label85;

    internal Label Label85
    {
        get
        {
            return _Label85;
        }

        set
        {
            _Label85 = value;
        }
    }

    private TextBox _txtAddress2;

    internal TextBox txtAddress2
    {
        get
        {
            return _txtAddress2;
        }

        set
        {
            _txtAddress2 = value;
        }
    }

    private Label _Label16;

    internal Label Label16
    {
        get
        {
            return _Label16;
        }

        set
        {
            _Label16 = value;
        }
    }

    private TextBox _txtMobileNo2;

    internal TextBox txtMobileNo2
    {
        get
        {
            return _txtMobileNo2;
        }

        set
        {
            _txtMobileNo2 = value;
        }
    }

    private ComboBox _cboCountry;

    internal ComboBox cboCountry
    {
        get
        {
            return _cboCountry;
        }

        set
        {
            _cboCountry = value;
        }
    }

    private TextBox _txtMobileNo1;

    internal TextBox txtMobileNo1
    {
        get
        {
            return _txtMobileNo1;
        }

        set
        {
            _txtMobileNo1 = value;
        }
    }

    private TextBox _txtPhoneNo;

    internal TextBox txtPhoneNo
    {
        get
        {
            return _txtPhoneNo;
        }

        set
        {
            _txtPhoneNo = value;
        }
    }

    private TextBox _txtSTDCode;

    internal TextBox txtSTDCode
    {
        get
        {
            return _txtSTDCode;
        }

        set
        {
            _txtSTDCode = value;
        }
    }

    private ComboBox _cboState;

    internal ComboBox cboState
    {
        get
        {
            return _cboState;
        }

        set
        {
            _cboState = value;
        }
    }

    private TextBox _txtAddress4;

    internal TextBox txtAddress4
    {
        get
        {
            return _txtAddress4;
        }

        set
        {
            _txtAddress4 = value;
        }
    }

    private TextBox _txtEmail;

    internal TextBox txtEmail
    {
        get
        {
            return _txtEmail;
        }

        set
        {
            _txtEmail = value;
        }
    }

    private TextBox _txtPIN;

    internal TextBox txtPIN
    {
        get
        {
            return _txtPIN;
        }

        set
        {
            _txtPIN = value;
        }
    }

    private TextBox _txtCity;

    internal TextBox txtCity
    {
        get
        {
            return _txtCity;
        }

        set
        {
            _txtCity = value;
        }
    }

    private TextBox _txtAddress3;

    internal TextBox txtAddress3
    {
        get
        {
            return _txtAddress3;
        }

        set
        {
            _txtAddress3 = value;
        }
    }

    private TextBox _txtAddress1;

    internal TextBox txtAddress1
    {
        get
        {
            return _txtAddress1;
        }

        set
        {
            _txtAddress1 = value;
        }
    }

    private Label _Label19;

    internal Label Label19
    {
        get
        {
            return _Label19;
        }

        set
        {
            _Label19 = value;
        }
    }

    private Label _Label18;

    internal Label Label18
    {
        get
        {
            return _Label18;
        }

        set
        {
            _Label18 = value;
        }
    }

    private Label _Label17;

    internal Label Label17
    {
        get
        {
            return _Label17;
        }

        set
        {
            _Label17 = value;
        }
    }

    private Label _Label14;

    internal Label Label14
    {
        get
        {
            return _Label14;
        }

        set
        {
            _Label14 = value;
        }
    }

    private Label _Label13;

    internal Label Label13
    {
        get
        {
            return _Label13;
        }

        set
        {
            _Label13 = value;
        }
    }

    private Label _Label12;

    internal Label Label12
    {
        get
        {
            return _Label12;
        }

        set
        {
            _Label12 = value;
        }
    }

    private Label _Label11;

    internal Label Label11
    {
        get
        {
            return _Label11;
        }

        set
        {
            _Label11 = value;
        }
    }

    private Label _Label10;

    internal Label Label10
    {
        get
        {
            return _Label10;
        }

        set
        {
            _Label10 = value;
        }
    }

    private Label _Label9;

    internal Label Label9
    {
        get
        {
            return _Label9;
        }

        set
        {
            _Label9 = value;
        }
    }

    private MaskedTextBox _mskDOB;

    internal MaskedTextBox mskDOB
    {
        get
        {
            return _mskDOB;
        }

        set
        {
            _mskDOB = value;
        }
    }

    private Label _Label8;

    internal Label Label8
    {
        get
        {
            return _Label8;
        }

        set
        {
            _Label8 = value;
        }
    }

    private TextBox _txtLastName;

    internal TextBox txtLastName
    {
        get
        {
            return _txtLastName;
        }

        set
        {
            _txtLastName = value;
        }
    }

    private TextBox _txtMiddleName;

    internal TextBox txtMiddleName
    {
        get
        {
            return _txtMiddleName;
        }

        set
        {
            _txtMiddleName = value;
        }
    }

    private TextBox _txtFirstName;

    internal TextBox txtFirstName
    {
        get
        {
            return _txtFirstName;
        }

        set
        {
            _txtFirstName = value;
        }
    }

    private Label _Label6;

    internal Label Label6
    {
        get
        {
            return _Label6;
        }

        set
        {
            _Label6 = value;
        }
    }

    private Label _Label5;

    internal Label Label5
    {
        get
        {
            return _Label5;
        }

        set
        {
            _Label5 = value;
        }
    }

    private Label _Label2;

    internal Label Label2
    {
        get
        {
            return _Label2;
        }

        set
        {
            _Label2 = value;
        }
    }

    private TextBox _txtIntermediaryCity;

    internal TextBox txtIntermediaryCity
    {
        get
        {
            return _txtIntermediaryCity;
        }

        set
        {
            _txtIntermediaryCity = value;
        }
    }

    private TextBox _txtIntemediaryName;

    internal TextBox txtIntemediaryName
    {
        get
        {
            return _txtIntemediaryName;
        }

        set
        {
            _txtIntemediaryName = value;
        }
    }

    private CheckBox _chkERI;

    internal CheckBox chkERI
    {
        get
        {
            return _chkERI;
        }

        set
        {
            _chkERI = value;
        }
    }

    private ComboBox _cboReturnCode;

    internal ComboBox cboReturnCode
    {
        get
        {
            return _cboReturnCode;
        }

        set
        {
            _cboReturnCode = value;
        }
    }

    private Label _Label28;

    internal Label Label28
    {
        get
        {
            return _Label28;
        }

        set
        {
            _Label28 = value;
        }
    }

    private ComboBox _cboReturnType;

    internal ComboBox cboReturnType
    {
        get
        {
            return _cboReturnType;
        }

        set
        {
            _cboReturnType = value;
        }
    }

    private MaskedTextBox _txtRetDate;

    internal MaskedTextBox txtRetDate
    {
        get
        {
            return _txtRetDate;
        }

        set
        {
            _txtRetDate = value;
        }
    }

    private TextBox _txtAcknowNo;

    internal TextBox txtAcknowNo
    {
        get
        {
            return _txtAcknowNo;
        }

        set
        {
            _txtAcknowNo = value;
        }
    }

    private Label _Label24;

    internal Label Label24
    {
        get
        {
            return _Label24;
        }

        set
        {
            _Label24 = value;
        }
    }

    private Label _Label23;

    internal Label Label23
    {
        get
        {
            return _Label23;
        }

        set
        {
            _Label23 = value;
        }
    }

    private Label _Label22;

    internal Label Label22
    {
        get
        {
            return _Label22;
        }

        set
        {
            _Label22 = value;
        }
    }

    private TextBox _txtGrossTotalIncome;

    internal TextBox txtGrossTotalIncome
    {
        get
        {
            return _txtGrossTotalIncome;
        }

        set
        {
            System.EventHandler __txtGrossTotalIncome_TextChanged = new System.EventHandler(txtTotalDeduction_TextChanged);
            System.EventHandler __txtGrossTotalIncome_TextChanged1 = new System.EventHandler(txtLTCG112A_TextChanged);
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged -= __txtGrossTotalIncome_TextChanged;
                _txtGrossTotalIncome.TextChanged -= __txtGrossTotalIncome_TextChanged1;
            }

            _txtGrossTotalIncome = value;
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged += __txtGrossTotalIncome_TextChanged;
                _txtGrossTotalIncome.TextChanged += __txtGrossTotalIncome_TextChanged1;
            }
        }
    }

    private TextBox _txtOtherIncom;

    internal TextBox txtOtherIncom
    {
        get
        {
            return _txtOtherIncom;
        }

        set
        {
            System.EventHandler __txtOtherIncom_TextChanged = new System.EventHandler(txtBusinessIncome_TextChanged);
            if (_txtOtherIncom != null)
            {
                _txtOtherIncom.TextChanged -= __txtOtherIncom_TextChanged;
            }

            _txtOtherIncom = value;
            if (_txtOtherIncom != null)
            {
                _txtOtherIncom.TextChanged += __txtOtherIncom_TextChanged;
            }
        }
    }

    private TextBox _txtHouseIncome;

    internal TextBox txtHouseIncome
    {
        get
        {
            return _txtHouseIncome;
        }

        set
        {
            System.EventHandler __txtHouseIncome_TextChanged = new System.EventHandler(txtBusinessIncome_TextChanged);
            if (_txtHouseIncome != null)
            {
                _txtHouseIncome.TextChanged -= __txtHouseIncome_TextChanged;
            }

            _txtHouseIncome = value;
            if (_txtHouseIncome != null)
            {
                _txtHouseIncome.TextChanged += __txtHouseIncome_TextChanged;
            }
        }
    }

    private Label _Label32;

    internal Label Label32
    {
        get
        {
            return _Label32;
        }

        set
        {
            _Label32 = value;
        }
    }

    private Label _Label31;

    internal Label Label31
    {
        get
        {
            return _Label31;
        }

        set
        {
            _Label31 = value;
        }
    }

    private TextBox _txtTotalIncome;

    internal TextBox txtTotalIncome
    {
        get
        {
            return _txtTotalIncome;
        }

        set
        {
            _txtTotalIncome = value;
        }
    }

    private FarPoint.Win.Spread.FpSpread _sprDeduction;

    internal FarPoint.Win.Spread.FpSpread sprDeduction
    {
        get
        {
            return _sprDeduction;
        }

        set
        {
            FarPoint.Win.Spread.ChangeEventHandler __sprDeduction_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
            FarPoint.Win.Spread.AdvanceEventHandler __sprDeduction_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
            FarPoint.Win.Spread.EditorNotifyEventHandler __sprDeduction_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduction_ComboCloseUp);
            System.EventHandler __sprDeduction_Enter = new System.EventHandler(sprDeduction_Enter);
            System.EventHandler __sprDeduction_Leave = new System.EventHandler(sprDeduction_Leave);
            System.Windows.Forms.MouseEventHandler __sprDeduction_MouseDown = new System.Windows.Forms.MouseEventHandler(sprDeduction_MouseDown);
            var sprDeductionCs = _sprDeduction;
            if (sprDeductionCs != null)
            {
                sprDeductionCs.Change -= __sprDeduction_Change;
                sprDeductionCs.Advance -= __sprDeduction_Advance;
                sprDeductionCs.ComboCloseUp -= __sprDeduction_ComboCloseUp;
                sprDeductionCs.Enter -= __sprDeduction_Enter;
                sprDeductionCs.Leave -= __sprDeduction_Leave;
                sprDeductionCs.MouseDown -= __sprDeduction_MouseDown;
            }

            _sprDeduction = value;
            sprDeductionCs = _sprDeduction;
            if (sprDeductionCs != null)
            {
                sprDeductionCs.Change += __sprDeduction_Change;
                sprDeductionCs.Advance += __sprDeduction_Advance;
                sprDeductionCs.ComboCloseUp += __sprDeduction_ComboCloseUp;
                sprDeductionCs.Enter += __sprDeduction_Enter;
                sprDeductionCs.Leave += __sprDeduction_Leave;
                sprDeductionCs.MouseDown += __sprDeduction_MouseDown;
            }
        }
    }

    private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

    internal FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
    {
        get
        {
            return _sprDeduction_Sheet1;
        }

        set
        {
            _sprDeduction_Sheet1 = value;
        }
    }

    private TextBox _txtTotalDeduction;

    internal TextBox txtTotalDeduction
    {
        get
        {
            return _txtTotalDeduction;
        }

        set
        {
            System.EventHandler __txtTotalDeduction_TextChanged = new System.EventHandler(txtTotalDeduction_TextChanged);
            if (_txtTotalDeduction != null)
            {
                _txtTotalDeduction.TextChanged -= __txtTotalDeduction_TextChanged;
            }

            _txtTotalDeduction = value;
            if (_txtTotalDeduction != null)
            {
                _txtTotalDeduction.TextChanged += __txtTotalDeduction_TextChanged;
            }
        }
    }

    private Label _Label35;

    internal Label Label35
    {
        get
        {
            return _Label35;
        }

        set
        {
            _Label35 = value;
        }
    }
}
}

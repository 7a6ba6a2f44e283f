using System.Runtime.CompilerServices;
namespace ElveTra;

public partial class frmITR1U_24 : System.Windows.Forms.Form
{
    internal virtual System.Windows.Forms.Panel Panel1
    {
        get => _Panel1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Panel1 = value;
    }

    internal virtual System.Windows.Forms.Panel Panel2
    {
        get => _Panel2;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Panel2 = value;
    }

    internal virtual System.Windows.Forms.TabControl ITRTab
    {
        get => _ITRTab;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.Windows.Forms.DrawItemEventHandler value1 = new System.Windows.Forms.DrawItemEventHandler(ITRTab_DrawItem);
            System.Windows.Forms.TabControl TabControl1 = _ITRTab;
            if (TabControl1 != null)
            {
                TabControl1.DrawItem -= value1;
            }

            _ITRTab = value;
            TabControl1 = _ITRTab;
            if (TabControl1 != null)
            {
                TabControl1.DrawItem += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TabPage TabPage1
    {
        get { return _TabPage1; }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage1 = value;
        }
    }

    internal virtual System.Windows.Forms.TabPage TabPage2
    {
        get => _TabPage2;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _TabPage2 = value;
    }

    internal virtual System.Windows.Forms.TabPage TabPage3
    {
        get => _TabPage3;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _TabPage3 = value;
    }

    internal virtual System.Windows.Forms.TabPage TabPage4
    {
        get => _TabPage4;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _TabPage4 = value;
    }

    internal virtual System.Windows.Forms.TabPage TabPage5
    {
        get => _TabPage5;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _TabPage5 = value;
    }

    internal virtual System.Windows.Forms.TabPage TabPage6
    {
        get => _TabPage6;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _TabPage6 = value;
    }

    internal virtual System.Windows.Forms.MaskedTextBox mskDOB
    {
        get => _mskDOB;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _mskDOB = value;
    }

    internal virtual System.Windows.Forms.Label Label8
    {
        get => _Label8;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label8 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtLastName
    {
        get => _txtLastName;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(TextBox4_MouseEnter);
            System.Windows.Forms.TextBox _txtLastName1 = _txtLastName;
            if (_txtLastName1 != null)
            {
                _txtLastName1.MouseEnter -= value1;
            }

            _txtLastName = value;
            _txtLastName1 = _txtLastName;
            if (_txtLastName1 != null)
            {
                _txtLastName1.MouseEnter += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtMiddleName
    {
        get => _txtMiddleName;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(TextBox3_MouseEnter);
            System.Windows.Forms.TextBox _txtMiddleName1 = _txtMiddleName;
            if (_txtMiddleName1 != null)
            {
                _txtMiddleName1.MouseEnter -= value1;
            }

            _txtMiddleName = value;
            _txtMiddleName1 = _txtMiddleName;
            if (_txtMiddleName1 != null)
            {
                _txtMiddleName1.MouseEnter += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtFirstName
    {
        get => _txtFirstName;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(TextBox2_MouseEnter);
            System.Windows.Forms.TextBox _txtFirstName1 = _txtFirstName;
            if (_txtFirstName1 != null)
            {
                _txtFirstName1.MouseEnter -= value1;
            }

            _txtFirstName = value;
            _txtFirstName1 = _txtFirstName;
            if (_txtFirstName1 != null)
            {
                _txtFirstName1.MouseEnter += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label6
    {
        get => _Label6;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label6 = value;
    }

    internal virtual System.Windows.Forms.Label Label5
    {
        get => _Label5;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label5 = value;
    }

    internal virtual System.Windows.Forms.Label Label13
    {
        get => _Label13;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label13 = value;
    }

    internal virtual System.Windows.Forms.Label Label12
    {
        get => _Label12;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label12 = value;
    }

    internal virtual System.Windows.Forms.Label Label11
    {
        get => _Label11;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label11 = value;
    }

    internal virtual System.Windows.Forms.Label Label10
    {
        get => _Label10;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label10 = value;
    }

    internal virtual System.Windows.Forms.Label Label9
    {
        get => _Label9;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label9 = value;
    }

    internal virtual System.Windows.Forms.Label Label17
    {
        get => _Label17;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label17 = value;
    }

    internal virtual System.Windows.Forms.Label Label15
    {
        get => _Label15;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label15 = value;
    }

    internal virtual System.Windows.Forms.Label Label14
    {
        get => _Label14;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label14 = value;
    }

    internal virtual System.Windows.Forms.ComboBox cboState
    {
        get => _cboState;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboState = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress4
    {
        get => _txtAddress4;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress4 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtEmail
    {
        get => _txtEmail;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtEmail = value;
    }

    internal virtual System.Windows.Forms.TextBox txtPIN
    {
        get => _txtPIN;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtPIN = value;
    }

    internal virtual System.Windows.Forms.TextBox txtCity
    {
        get => _txtCity;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtCity = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress3
    {
        get => _txtAddress3;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress3 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress1
    {
        get => _txtAddress1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress1 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtMobileNo1
    {
        get => _txtMobileNo1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtMobileNo1 = value;
    }

    internal virtual System.Windows.Forms.Label Label24
    {
        get => _Label24;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label24 = value;
    }

    internal virtual System.Windows.Forms.Label Label23
    {
        get => _Label23;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label23 = value;
    }

    internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
    {
        get => _txtRetDate;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtRetDate = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAcknowNo
    {
        get => _txtAcknowNo;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAcknowNo = value;
    }

    internal virtual System.Windows.Forms.CheckBox chkERI
    {
        get => _chkERI;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _chkERI = value;
    }

    internal virtual System.Windows.Forms.ComboBox cboReturnCode
    {
        get => _cboReturnCode;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboReturnCode = value;
    }

    internal virtual System.Windows.Forms.Label Label28
    {
        get => _Label28;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label28 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
    {
        get => _txtIntermediaryCity;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtIntermediaryCity = value;
    }

    internal virtual System.Windows.Forms.TextBox txtIntemediaryName
    {
        get => _txtIntemediaryName;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtIntemediaryName = value;
    }

    internal virtual System.Windows.Forms.Label Label35
    {
        get => _Label35;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label35 = value;
    }

    internal virtual System.Windows.Forms.Label Label34
    {
        get => _Label34;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label34 = value;
    }

    internal virtual System.Windows.Forms.Label Label33
    {
        get => _Label33;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label33 = value;
    }

    internal virtual System.Windows.Forms.Label Label32
    {
        get => _Label32;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label32 = value;
    }

    internal virtual System.Windows.Forms.Label Label31
    {
        get => _Label31;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label31 = value;
    }

    internal virtual System.Windows.Forms.Label Label29
    {
        get => _Label29;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label29 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtTotalDeduction
    {
        get => _txtTotalDeduction;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtTotalDeduction_TextChanged);
            System.Windows.Forms.TextBox _txtTotalDeduction1 = _txtTotalDeduction;
            if (_txtTotalDeduction1 != null)
            {
                _txtTotalDeduction1.TextChanged -= value1;
            }

            _txtTotalDeduction = value;
            _txtTotalDeduction1 = _txtTotalDeduction;
            if (_txtTotalDeduction1 != null)
            {
                _txtTotalDeduction1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
    {
        get => _txtGrossTotalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtGrossTotalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtGrossTotalIncome1 = _txtGrossTotalIncome;
            if (_txtGrossTotalIncome1 != null)
            {
                _txtGrossTotalIncome1.TextChanged -= value1;
            }

            _txtGrossTotalIncome = value;
            _txtGrossTotalIncome1 = _txtGrossTotalIncome;
            if (_txtGrossTotalIncome1 != null)
            {
                _txtGrossTotalIncome1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtOtherIncome
    {
        get => _txtOtherIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtOtherIncome1 = _txtOtherIncome;
            if (_txtOtherIncome1 != null)
            {
                _txtOtherIncome1.TextChanged -= value1;
            }

            _txtOtherIncome = value;
            _txtOtherIncome1 = _txtOtherIncome;
            if (_txtOtherIncome1 != null)
            {
                _txtOtherIncome1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtHouseIncome
    {
        get => _txtHouseIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtHouseIncome1 = _txtHouseIncome;
            if (_txtHouseIncome1 != null)
            {
                _txtHouseIncome1.TextChanged -= value1;
            }

            _txtHouseIncome = value;
            _txtHouseIncome1 = _txtHouseIncome;
            if (_txtHouseIncome1 != null)
            {
                _txtHouseIncome1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtSalIncome
    {
        get => _txtSalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtSalIncome1 = _txtSalIncome;
            if (_txtSalIncome1 != null)
            {
                _txtSalIncome1.TextChanged -= value1;
            }

            _txtSalIncome = value;
            _txtSalIncome1 = _txtSalIncome;
            if (_txtSalIncome1 != null)
            {
                _txtSalIncome1.TextChanged += value1;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
    {
        get => _sprDeduction;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
            FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
            FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduction_ComboCloseUp);
            System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(sprDeduction_MouseDown);
            FarPoint.Win.Spread.FpSpread _sprDeduction1 = _sprDeduction;
            if (_sprDeduction1 is not null)
            {
                _sprDeduction1.Advance -= value1;
                _sprDeduction1.Change -= value2;
                _sprDeduction1.ComboCloseUp -= value3;
                ((System.Windows.Forms.Control)_sprDeduction1).MouseDown -= value4;
            }

            _sprDeduction = value;
            _sprDeduction1 = _sprDeduction;
            if (_sprDeduction1 is not null)
            {
                _sprDeduction1.Advance += value1;
                _sprDeduction1.Change += value2;
                _sprDeduction1.ComboCloseUp += value3;
                ((System.Windows.Forms.Control)_sprDeduction1).MouseDown += value4;
            }
        }
    }

    internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
    {
        get => _sprDeduction_Sheet1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprDeduction_Sheet1 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtTotalIncome
    {
        get => _txtTotalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtTotalIncome = value;
    }

    internal virtual System.Windows.Forms.Label Label39
    {
        get => _Label39;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label39 = value;
    }

    internal virtual System.Windows.Forms.Label Label38
    {
        get => _Label38;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label38 = value;
    }

    internal virtual System.Windows.Forms.Label Label37
    {
        get => _Label37;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label37 = value;
    }

    internal virtual System.Windows.Forms.Label Label36
    {
        get => _Label36;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label36 = value;
    }

    internal virtual System.Windows.Forms.Label Label46
    {
        get => _Label46;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label46 = value;
    }

    internal virtual System.Windows.Forms.Label Label44
    {
        get => _Label44;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label44 = value;
    }

    internal virtual System.Windows.Forms.Label Label43
    {
        get => _Label43;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label43 = value;
    }

    internal virtual System.Windows.Forms.Label Label42
    {
        get => _Label42;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label42 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtInterest234C
    {
        get => _txtInterest234C;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtInterest234C_TextChanged);
            System.Windows.Forms.TextBox _txtInterest234C1 = _txtInterest234C;
            if (_txtInterest234C1 != null)
            {
                _txtInterest234C1.TextChanged -= value1;
            }

            _txtInterest234C = value;
            _txtInterest234C1 = _txtInterest234C;
            if (_txtInterest234C1 != null)
            {
                _txtInterest234C1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtInterest234B
    {
        get => _txtInterest234B;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtInterest234C_TextChanged);
            System.Windows.Forms.TextBox _txtInterest234B1 = _txtInterest234B;
            if (_txtInterest234B1 != null)
            {
                _txtInterest234B1.TextChanged -= value1;
            }

            _txtInterest234B = value;
            _txtInterest234B1 = _txtInterest234B;
            if (_txtInterest234B1 != null)
            {
                _txtInterest234B1.TextChanged += value1;
            }
        }
    }
}

using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR4_24 : System.Windows.Forms.Form
	{

		internal virtual System.Windows.Forms.Panel Panel1
		{
			get
			{
				return _Panel1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			get
			{
				return _TabControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				DrawItemEventHandler obj = TabControl1_DrawItem1;
				TabControl tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.DrawItem -= obj;
				}
				_TabControl1 = value;
				tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.DrawItem += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage2
		{
			get
			{
				return _TabPage2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage2 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnNext
		{
			get
			{
				return _btnNext;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = btnNext_Click;
				Button button = _btnNext;
				if (button != null)
				{
					button.Click -= obj;
				}
				_btnNext = value;
				button = _btnNext;
				if (button != null)
				{
					button.Click += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnPrev
		{
			get
			{
				return _btnPrev;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = btnPrev_Click;
				Button button = _btnPrev;
				if (button != null)
				{
					button.Click -= obj;
				}
				_btnPrev = value;
				button = _btnPrev;
				if (button != null)
				{
					button.Click += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage3 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get
			{
				return _TabPage6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage6 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage7 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label65
		{
			get
			{
				return _Label65;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label3
		{
			get
			{
				return _Label3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboStatus = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label85
		{
			get
			{
				return _Label85;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label85 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress2
		{
			get
			{
				return _txtAddress2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress2 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label16
		{
			get
			{
				return _Label16;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label16 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo2 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPhoneNo = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTDCode = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboState
		{
			get
			{
				return _cboState;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboState = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress4
		{
			get
			{
				return _txtAddress4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress4 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEmail
		{
			get
			{
				return _txtEmail;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPIN
		{
			get
			{
				return _txtPIN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPIN = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCity
		{
			get
			{
				return _txtCity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCity = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress3
		{
			get
			{
				return _txtAddress3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress1
		{
			get
			{
				return _txtAddress1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label19
		{
			get
			{
				return _Label19;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label19 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label18
		{
			get
			{
				return _Label18;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label18 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label17
		{
			get
			{
				return _Label17;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label17 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label14
		{
			get
			{
				return _Label14;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label14 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label13
		{
			get
			{
				return _Label13;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label13 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label12
		{
			get
			{
				return _Label12;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label12 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label11
		{
			get
			{
				return _Label11;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label11 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label10
		{
			get
			{
				return _Label10;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label10 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label9
		{
			get
			{
				return _Label9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDOB = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label8
		{
			get
			{
				return _Label8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLastName
		{
			get
			{
				return _txtLastName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLastName = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMiddleName
		{
			get
			{
				return _txtMiddleName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMiddleName = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFirstName
		{
			get
			{
				return _txtFirstName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFirstName = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label6
		{
			get
			{
				return _Label6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label6 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label5
		{
			get
			{
				return _Label5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label5 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label2
		{
			get
			{
				return _Label2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
		{
			get
			{
				return _txtIntermediaryCity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIntermediaryCity = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIntemediaryName
		{
			get
			{
				return _txtIntemediaryName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIntemediaryName = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkERI
		{
			get
			{
				return _chkERI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkERI = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboReturnCode
		{
			get
			{
				return _cboReturnCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnCode = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label28
		{
			get
			{
				return _Label28;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label28 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnType = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
		{
			get
			{
				return _txtRetDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRetDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAcknowNo
		{
			get
			{
				return _txtAcknowNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAcknowNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label24
		{
			get
			{
				return _Label24;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label24 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label23
		{
			get
			{
				return _Label23;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label23 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label22
		{
			get
			{
				return _Label22;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label22 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalDeduction_TextChanged;
				TextBox textBox = _txtGrossTotalIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtGrossTotalIncome = value;
				textBox = _txtGrossTotalIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncom
		{
			get
			{
				return _txtOtherIncom;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtOtherIncom;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtOtherIncom = value;
				textBox = _txtOtherIncom;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHouseIncome
		{
			get
			{
				return _txtHouseIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtHouseIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtHouseIncome = value;
				textBox = _txtHouseIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label32
		{
			get
			{
				return _Label32;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label32 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label31
		{
			get
			{
				return _Label31;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label31 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalIncome
		{
			get
			{
				return _txtTotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalIncome = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
		{
			get
			{
				return _sprDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = sprDeduction_Change;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprDeduction_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj3 = sprDeduction_ComboCloseUp;
				EventHandler obj4 = sprDeduction_Enter;
				EventHandler obj5 = sprDeduction_Leave;
				MouseEventHandler obj6 = sprDeduction_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction;
				if (fpSpread != null)
				{
					fpSpread.Change -= obj;
					fpSpread.Advance -= obj2;
					fpSpread.ComboCloseUp -= obj3;
					fpSpread.Enter -= obj4;
					fpSpread.Leave -= obj5;
					fpSpread.MouseDown -= obj6;
				}
				_sprDeduction = value;
				fpSpread = _sprDeduction;
				if (fpSpread != null)
				{
					fpSpread.Change += obj;
					fpSpread.Advance += obj2;
					fpSpread.ComboCloseUp += obj3;
					fpSpread.Enter += obj4;
					fpSpread.Leave += obj5;
					fpSpread.MouseDown += obj6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction
		{
			get
			{
				return _txtTotalDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalDeduction_TextChanged;
				TextBox textBox = _txtTotalDeduction;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotalDeduction = value;
				textBox = _txtTotalDeduction;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label35
		{
			get
			{
				return _Label35;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label35 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label36
		{
			get
			{
				return _Label36;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}
	}
}

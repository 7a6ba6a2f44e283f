using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR4_24 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Panel _Panel1;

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

		private System.Windows.Forms.TabControl _TabControl1;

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

		private System.Windows.Forms.TabPage _TabPage1;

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

		private System.Windows.Forms.TabPage _TabPage2;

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

		private System.Windows.Forms.Button _btnNext;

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

		private System.Windows.Forms.Button _btnPrev;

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

		private System.Windows.Forms.TabPage _TabPage3;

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

		private System.Windows.Forms.TabPage _TabPage5;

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

		private System.Windows.Forms.TabPage _TabPage6;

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

		private System.Windows.Forms.TabPage _TabPage7;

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

		private System.Windows.Forms.Label _Label65;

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

		private System.Windows.Forms.Label _Label3;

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

		private System.Windows.Forms.ComboBox _cboStatus;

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

		private System.Windows.Forms.Label _Label85;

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

		private System.Windows.Forms.TextBox _txtAddress2;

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

		private System.Windows.Forms.Label _Label16;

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

		private System.Windows.Forms.TextBox _txtMobileNo2;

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

		private System.Windows.Forms.ComboBox _cboCountry;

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

		private System.Windows.Forms.TextBox _txtMobileNo1;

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

		private System.Windows.Forms.TextBox _txtPhoneNo;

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

		private System.Windows.Forms.TextBox _txtSTDCode;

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

		private System.Windows.Forms.ComboBox _cboState;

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

		private System.Windows.Forms.TextBox _txtAddress4;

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

		private System.Windows.Forms.TextBox _txtEmail;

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

		private System.Windows.Forms.TextBox _txtPIN;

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

		private System.Windows.Forms.TextBox _txtCity;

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

		private System.Windows.Forms.TextBox _txtAddress3;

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

		private System.Windows.Forms.TextBox _txtAddress1;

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

		private System.Windows.Forms.Label _Label19;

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

		private System.Windows.Forms.Label _Label18;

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

		private System.Windows.Forms.Label _Label17;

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

		private System.Windows.Forms.Label _Label14;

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

		private System.Windows.Forms.Label _Label13;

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

		private System.Windows.Forms.Label _Label12;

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

		private System.Windows.Forms.Label _Label11;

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

		private System.Windows.Forms.Label _Label10;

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

		private System.Windows.Forms.Label _Label9;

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

		private System.Windows.Forms.MaskedTextBox _mskDOB;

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

		private System.Windows.Forms.Label _Label8;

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

		private System.Windows.Forms.TextBox _txtLastName;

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

		private System.Windows.Forms.TextBox _txtMiddleName;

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

		private System.Windows.Forms.TextBox _txtFirstName;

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

		private System.Windows.Forms.Label _Label6;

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

		private System.Windows.Forms.Label _Label5;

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

		private System.Windows.Forms.Label _Label2;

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

		private System.Windows.Forms.TextBox _txtIntermediaryCity;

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

		private System.Windows.Forms.TextBox _txtIntemediaryName;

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

		private System.Windows.Forms.CheckBox _chkERI;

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

		private System.Windows.Forms.ComboBox _cboReturnCode;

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

		private System.Windows.Forms.Label _Label28;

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

		private System.Windows.Forms.ComboBox _cboReturnType;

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

		private System.Windows.Forms.MaskedTextBox _txtRetDate;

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

		private System.Windows.Forms.TextBox _txtAcknowNo;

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

		private System.Windows.Forms.Label _Label24;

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

		private System.Windows.Forms.Label _Label23;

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

		private System.Windows.Forms.Label _Label22;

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

		private System.Windows.Forms.TextBox _txtGrossTotalIncome;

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

		private System.Windows.Forms.TextBox _txtOtherIncom;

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

		private System.Windows.Forms.TextBox _txtHouseIncome;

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

		private System.Windows.Forms.Label _Label32;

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

		private System.Windows.Forms.Label _Label31;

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

		private System.Windows.Forms.TextBox _txtTotalIncome;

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

		private FarPoint.Win.Spread.FpSpread _sprDeduction;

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

		private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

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

		private System.Windows.Forms.TextBox _txtTotalDeduction;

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

		private System.Windows.Forms.Label _Label35;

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

		private System.Windows.Forms.Label _Label36;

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

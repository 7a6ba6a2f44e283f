#pragma warning disable 108
#pragma warning disable 114
#region Using directives

using Microsoft.VisualBasic;
using System;
using System.Data.SqlClient;
using System.Windows.Forms;

#endregion

namespace ElveTra
{
	public partial class frmITR1_24 : System.Windows.Forms.Form
	{

		#region Windows Form Designer generated code
		/// <summary>
		/// Plain wrapper: the getter returns _Panel1 and the setter stores the new value with no
		/// event wiring, the same shape as every other Panel, Label, TabPage, ComboBox and CheckBox
		/// property here.
		/// </summary>
		internal virtual Panel Panel1
		{
			get
			{
				return _Panel1;
			}

			set
			{
				_Panel1 = value;
			}
		}

		internal virtual Panel Panel2
		{
			get
			{
				return _Panel2;
			}

			set
			{
				_Panel2 = value;
			}
		}

		internal virtual TabControl ITRTab
		{
			get
			{
				return _ITRTab;
			}

			set
			{
				// The delegate is built fresh on every set, yet removing it from the old control
				// still works, because delegates compare equal when they wrap the same method on
				// the same target, so -= finds the subscription an earlier += made.
				DrawItemEventHandler value_DrawItem = new DrawItemEventHandler(ITRTab_DrawItem);
				// The null check covers the first assignment, when nothing is stored yet, and lets
				// the property be cleared by assigning null without a NullReferenceException.
				if (_ITRTab != null)
				{
					_ITRTab.DrawItem -= value_DrawItem;
				}

				// Order matters: unsubscribe from the previous control, store the new one, then
				// subscribe. Reassigning the same TabControl therefore ends with one DrawItem
				// subscription rather than two, and a replaced control stops calling
				// ITRTab_DrawItem.
				_ITRTab = value;
				if (_ITRTab != null)
				{
					// TabControl raises DrawItem only when its DrawMode is OwnerDrawFixed, so
					// ITRTab_DrawItem runs only under that setting.
					_ITRTab.DrawItem += value_DrawItem;
				}
			}
		}

		internal virtual TabPage TabPage1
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

		internal virtual TabPage TabPage2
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

		internal virtual TabPage TabPage3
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

		internal virtual TabPage TabPage4
		{
			get
			{
				return _TabPage4;
			}

			set
			{
				_TabPage4 = value;
			}
		}

		internal virtual TabPage TabPage5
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

		internal virtual TabPage TabPage6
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

		/// <summary>
		/// MaskedTextBox wrapper with no event wiring; txtRetDate below is another.
		/// </summary>
		internal virtual MaskedTextBox mskDOB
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

		internal virtual Label Label8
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

		internal virtual TextBox txtLastName
		{
			get
			{
				return _txtLastName;
			}

			set
			{
				// Each name box has its own MouseEnter handler: txtLastName uses
				// TextBox4_MouseEnter, txtMiddleName uses TextBox3_MouseEnter and txtFirstName
				// uses TextBox2_MouseEnter. When tracing mouse behaviour, search by these handler
				// names rather than by the property names.
				EventHandler value_MouseEnter = new EventHandler(TextBox4_MouseEnter);
				if (_txtLastName != null)
				{
					_txtLastName.MouseEnter -= value_MouseEnter;
				}

				_txtLastName = value;
				if (_txtLastName != null)
				{
					_txtLastName.MouseEnter += value_MouseEnter;
				}
			}
		}

		internal virtual TextBox txtMiddleName
		{
			get
			{
				return _txtMiddleName;
			}

			set
			{
				EventHandler value_MouseEnter = new EventHandler(TextBox3_MouseEnter);
				if (_txtMiddleName != null)
				{
					_txtMiddleName.MouseEnter -= value_MouseEnter;
				}

				_txtMiddleName = value;
				if (_txtMiddleName != null)
				{
					_txtMiddleName.MouseEnter += value_MouseEnter;
				}
			}
		}

		internal virtual TextBox txtFirstName
		{
			get
			{
				return _txtFirstName;
			}

			set
			{
				EventHandler value_MouseEnter = new EventHandler(TextBox2_MouseEnter);
				if (_txtFirstName != null)
				{
					_txtFirstName.MouseEnter -= value_MouseEnter;
				}

				_txtFirstName = value;
				if (_txtFirstName != null)
				{
					_txtFirstName.MouseEnter += value_MouseEnter;
				}
			}
		}

		internal virtual Label Label6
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

		internal virtual Label Label5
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

		internal virtual Label Label13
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

		internal virtual Label Label12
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

		internal virtual Label Label11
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

		internal virtual Label Label10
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

		internal virtual Label Label9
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

		internal virtual Label Label17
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

		internal virtual Label Label15
		{
			get
			{
				return _Label15;
			}

			set
			{
				_Label15 = value;
			}
		}

		internal virtual Label Label14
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

		internal virtual ComboBox cboState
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

		/// <summary>
		/// Address, city, PIN, email and mobile boxes are plain wrappers; no handler runs when
		/// their text changes through this class's wiring.
		/// </summary>
		internal virtual TextBox txtAddress4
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

		internal virtual TextBox txtEmail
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

		internal virtual TextBox txtPIN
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

		internal virtual TextBox txtCity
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

		internal virtual TextBox txtAddress3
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

		internal virtual TextBox txtAddress1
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

		internal virtual TextBox txtMobileNo1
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

		internal virtual Label Label24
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

		internal virtual Label Label23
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

		internal virtual MaskedTextBox txtRetDate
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

		internal virtual TextBox txtAcknowNo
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

		internal virtual CheckBox chkERI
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

		/// <summary>
		/// The return-code combo box and the ERI check box attach no handlers here, so selecting a
		/// code or ticking the box triggers nothing through these setters.
		/// </summary>
		internal virtual ComboBox cboReturnCode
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

		internal virtual Label Label28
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

		internal virtual TextBox txtIntermediaryCity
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

		internal virtual TextBox txtIntemediaryName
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

		internal virtual Label Label35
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

		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}

			set
			{
				_Label34 = value;
			}
		}

		internal virtual Label Label33
		{
			get
			{
				return _Label33;
			}

			set
			{
				_Label33 = value;
			}
		}

		internal virtual Label Label32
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

		internal virtual Label Label31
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

		internal virtual Label Label29
		{
			get
			{
				return _Label29;
			}

			set
			{
				_Label29 = value;
			}
		}

		internal virtual TextBox txtTotalDeduction
		{
			get
			{
				return _txtTotalDeduction;
			}

			set
			{
				// txtTotalDeduction gets its own TextChanged handler, which runs on every text
				// change, typed or set in code.
				EventHandler value_TextChanged = new EventHandler(txtTotalDeduction_TextChanged);
				if (_txtTotalDeduction != null)
				{
					_txtTotalDeduction.TextChanged -= value_TextChanged;
				}

				_txtTotalDeduction = value;
				if (_txtTotalDeduction != null)
				{
					_txtTotalDeduction.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}

			set
			{
				// txtGrossTotalIncome likewise has a dedicated TextChanged handler, separate from
				// the one shared by the three income boxes below.
				EventHandler value_TextChanged = new EventHandler(txtGrossTotalIncome_TextChanged);
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= value_TextChanged;
				}

				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual TextBox txtOtherIncome
		{
			get
			{
				return _txtOtherIncome;
			}

			set
			{
				// txtOtherIncome is wired to txtSalIncome_TextChanged, the same method used by
				// txtHouseIncome and txtSalIncome. That one handler runs when any of the three
				// income boxes changes and receives the changed box as sender.
				EventHandler value_TextChanged = new EventHandler(txtSalIncome_TextChanged);
				if (_txtOtherIncome != null)
				{
					_txtOtherIncome.TextChanged -= value_TextChanged;
				}

				_txtOtherIncome = value;
				if (_txtOtherIncome != null)
				{
					_txtOtherIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual TextBox txtHouseIncome
		{
			get
			{
				return _txtHouseIncome;
			}

			set
			{
				// Shares txtSalIncome_TextChanged with txtOtherIncome and txtSalIncome, so a
				// change to how that handler behaves affects house income too.
				EventHandler value_TextChanged = new EventHandler(txtSalIncome_TextChanged);
				if (_txtHouseIncome != null)
				{
					_txtHouseIncome.TextChanged -= value_TextChanged;
				}

				_txtHouseIncome = value;
				if (_txtHouseIncome != null)
				{
					_txtHouseIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual TextBox txtSalIncome
		{
			get
			{
				return _txtSalIncome;
			}

			set
			{
				EventHandler value_TextChanged = new EventHandler(txtSalIncome_TextChanged);
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged -= value_TextChanged;
				}

				_txtSalIncome = value;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
		{
			get
			{
				return _sprDeduction;
			}

			set
			{
				// The grid setter moves four subscriptions together: Advance, Change, ComboCloseUp
				// and MouseDown. All four delegates are built before any removal so that the same
				// instances serve both the detach and the attach step.
				FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduction_ComboCloseUp);
				MouseEventHandler value_MouseDown = new MouseEventHandler(sprDeduction_MouseDown);
				if (_sprDeduction != null)
				{
					// MouseDown is removed and added through a cast to Control, so both steps act
					// on the MouseDown event declared on Control; keep the cast on both sides so
					// that removal and addition target the same event.
					_sprDeduction.Advance -= value_Advance;
					_sprDeduction.Change -= value_Change;
					_sprDeduction.ComboCloseUp -= value_ComboCloseUp;
					((Control)_sprDeduction).MouseDown -= value_MouseDown;
				}

				// If value is the grid already stored, the removals above and the additions below
				// cancel out, leaving one subscription per event.
				_sprDeduction = value;
				if (_sprDeduction != null)
				{
					_sprDeduction.Advance += value_Advance;
					_sprDeduction.Change += value_Change;
					_sprDeduction.ComboCloseUp += value_ComboCloseUp;
					((Control)_sprDeduction).MouseDown += value_MouseDown;
				}
			}
		}

		/// <summary>
		/// The sheet view is stored on its own; assigning it here neither links it to sprDeduction
		/// nor wires any events.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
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

		/// <summary>
		/// No handler is attached to txtTotalIncome, so changes to its text trigger no code through
		/// this property.
		/// </summary>
		internal virtual TextBox txtTotalIncome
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

		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}

			set
			{
				_Label39 = value;
			}
		}

		internal virtual Label Label38
		{
			get
			{
				return _Label38;
			}

			set
			{
				_Label38 = value;
			}
		}

		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}

			set
			{
				_Label37 = value;
			}
		}

		internal virtual Label Label36
		{
			get
			{
				return _Label36;
			}

			set
			{
				_Label36 = value;
			}
		}

		internal virtual Label Label46
		{
			get
			{
				return _Label46;
			}

			set
			{
				_Label46 = value;
			}
		}

		internal virtual Label Label44
		{
			get
			{
				return _Label44;
			}

			set
			{
				_Label44 = value;
			}
		}

		internal virtual Label Label43
		{
			get
			{
				return _Label43;
			}

			set
			{
				_Label43 = value;
			}
		}

		internal virtual Label Label42
		{
			get
			{
				return _Label42;
			}

			set
			{
				_Label42 = value;
			}
		}

		internal virtual TextBox txtInterest234C
		{
			get
			{
				return _txtInterest234C;
			}

			set
			{
				// txtInterest234C is wired to txtInterest234C_TextChanged, which also serves
				// txtInterest234B below.
				EventHandler value_TextChanged = new EventHandler(txtInterest234C_TextChanged);
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged -= value_TextChanged;
				}

				_txtInterest234C = value;
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual TextBox txtInterest234B
		{
			get
			{
				return _txtInterest234B;
			}

			set
			{
				// txtInterest234B uses txtInterest234C_TextChanged, the same handler as
				// txtInterest234C, so editing either interest box runs that one method; changing
				// its logic changes the behaviour of both boxes.
				EventHandler value_TextChanged = new EventHandler(txtInterest234C_TextChanged);
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged -= value_TextChanged;
				}

				_txtInterest234B = value;
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged += value_TextChanged;
				}
			}
		}
		#endregion
	}
}

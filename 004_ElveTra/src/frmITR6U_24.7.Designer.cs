using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.Devices;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{

		internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
		{
			get
			{
				return _sprAdvanceTax;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprAdvanceTax_MouseDown);
				System.EventHandler enterHandler = new System.EventHandler(sprAdvanceTax_Enter);
				System.EventHandler leaveHandler = new System.EventHandler(sprAdvanceTax_Leave);
				FarPoint.Win.Spread.FpSpread spread = _sprAdvanceTax;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					spread.MouseDown -= mouseDownHandler;
					spread.Enter -= enterHandler;
					spread.Leave -= leaveHandler;
				}
				_sprAdvanceTax = value;
				spread = _sprAdvanceTax;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					spread.MouseDown += mouseDownHandler;
					spread.Enter += enterHandler;
					spread.Leave += leaveHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
		{
			get
			{
				return _sprAdvanceTax_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprAdvanceTax_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label278
		{
			get
			{
				return _Label278;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label278 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage13
		{
			get
			{
				return _TabPage13;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage13 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboTR
		{
			get
			{
				return _cboTR;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboTR = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label115
		{
			get
			{
				return _Label115;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label115 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label219
		{
			get
			{
				return _Label219;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label219 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
		{
			get
			{
				return _txtTotalTaxRefund;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxRefund = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label221
		{
			get
			{
				return _Label221;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label221 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label218
		{
			get
			{
				return _Label218;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label218 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
		{
			get
			{
				return _txtTxReliefUS90A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTxReliefUS90A = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
		{
			get
			{
				return _txtTotTaxOnFSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotTaxOnFSI = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label114
		{
			get
			{
				return _Label114;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label114 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
		{
			get
			{
				return _txtTotIncDTANotAppl;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = new System.EventHandler(txtTotIncDTANotAppl_TextChanged);
				System.Windows.Forms.TextBox textBox = _txtTotIncDTANotAppl;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				_txtTotIncDTANotAppl = value;
				textBox = _txtTotIncDTANotAppl;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label3
		{
			get
			{
				return _Label3;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
		{
			get
			{
				return _txtTotIncDTAAppl;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler textChangedHandler = new System.EventHandler(txtTotIncDTAAppl_TextChanged);
				System.Windows.Forms.TextBox textBox = _txtTotIncDTAAppl;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				_txtTotIncDTAAppl = value;
				textBox = _txtTotIncDTAAppl;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
		{
			get
			{
				return _sprITR2SchdTR;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
				System.Windows.Forms.KeyEventHandler keyDownHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyDown);
				System.Windows.Forms.KeyEventHandler keyUpHandler = new System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyUp);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprITR2SchdTR_MouseDown);
				FarPoint.Win.Spread.FpSpread spread = _sprITR2SchdTR;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
					spread.KeyDown -= keyDownHandler;
					spread.KeyUp -= keyUpHandler;
					spread.MouseDown -= mouseDownHandler;
				}
				_sprITR2SchdTR = value;
				spread = _sprITR2SchdTR;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
					spread.KeyDown += keyDownHandler;
					spread.KeyUp += keyUpHandler;
					spread.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label200
		{
			get
			{
				return _Label200;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label200 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label198
		{
			get
			{
				return _Label198;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label198 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage18
		{
			get
			{
				return _TabPage18;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage18 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label113
		{
			get
			{
				return _Label113;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label113 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage14
		{
			get
			{
				return _TabPage14;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage14 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get
			{
				return _sprValidation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprValidation_CellClick);
				FarPoint.Win.Spread.FpSpread spread = _sprValidation;
				if (spread != null)
				{
					spread.CellClick -= cellClickHandler;
				}
				_sprValidation = value;
				spread = _sprValidation;
				if (spread != null)
				{
					spread.CellClick += cellClickHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label125
		{
			get
			{
				return _Label125;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label125 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label6
		{
			get
			{
				return _Label6;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler clickHandler = new System.EventHandler(Label6_Click);
				System.Windows.Forms.Label label = _Label6;
				if (label != null)
				{
					label.Click -= clickHandler;
				}
				_Label6 = value;
				label = _Label6;
				if (label != null)
				{
					label.Click += clickHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOldCompanyName
		{
			get
			{
				return _txtOldCompanyName;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtOldCompanyName = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label279
		{
			get
			{
				return _Label279;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboCompanyType
		{
			get
			{
				return _cboCompanyType;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboCompanyType = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label29
		{
			get
			{
				return _Label29;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label29 = value;
			}
		}

		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label33
		{
			get
			{
				return _Label33;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHoldingStatus
		{
			get
			{
				return _sprHoldingStatus;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprHoldingStatus_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprHoldingStatus_ComboCloseUp);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprHoldingStatus_MouseDown);
				System.EventHandler leaveHandler = new System.EventHandler(sprHoldingStatus_Leave);
				System.EventHandler enterHandler = new System.EventHandler(sprHoldingStatus_Enter);
				FarPoint.Win.Spread.FpSpread spread = _sprHoldingStatus;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
					spread.MouseDown -= mouseDownHandler;
					spread.Leave -= leaveHandler;
					spread.Enter -= enterHandler;
				}
				_sprHoldingStatus = value;
				spread = _sprHoldingStatus;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
					spread.MouseDown += mouseDownHandler;
					spread.Leave += leaveHandler;
					spread.Enter += enterHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHoldingStatus_Sheet1
		{
			get
			{
				return _sprHoldingStatus_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHoldingStatus_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboHoldingStatus
		{
			get
			{
				return _cboHoldingStatus;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler selectedIndexChangedHandler = new System.EventHandler(cboHoldingStatus_SelectedIndexChanged);
				System.Windows.Forms.ComboBox comboBox = _cboHoldingStatus;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= selectedIndexChangedHandler;
				}
				_cboHoldingStatus = value;
				comboBox = _cboHoldingStatus;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += selectedIndexChangedHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label209
		{
			get
			{
				return _Label209;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label209 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage29
		{
			get
			{
				return _TabPage29;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage29 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprBusiness
		{
			get
			{
				return _sprBusiness;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusiness_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusiness_ComboCloseUp);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprBusiness_MouseDown);
				System.EventHandler leaveHandler = new System.EventHandler(sprBusiness_Leave);
				System.EventHandler enterHandler = new System.EventHandler(sprBusiness_Enter);
				FarPoint.Win.Spread.FpSpread spread = _sprBusiness;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
					spread.MouseDown -= mouseDownHandler;
					spread.Leave -= leaveHandler;
					spread.Enter -= enterHandler;
				}
				_sprBusiness = value;
				spread = _sprBusiness;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
					spread.MouseDown += mouseDownHandler;
					spread.Leave += leaveHandler;
					spread.Enter += enterHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBusiness_Sheet1
		{
			get
			{
				return _sprBusiness_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprBusiness_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label228
		{
			get
			{
				return _Label228;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label228 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprKeyPersons
		{
			get
			{
				return _sprKeyPersons;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprKeyPersons_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprKeyPersons_MouseDown);
				System.EventHandler enterHandler = new System.EventHandler(sprKeyPersons_Enter);
				System.EventHandler leaveHandler = new System.EventHandler(sprKeyPersons_Leave);
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprKeyPersons_ComboCloseUp);
				FarPoint.Win.Spread.FpSpread spread = _sprKeyPersons;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.MouseDown -= mouseDownHandler;
					spread.Enter -= enterHandler;
					spread.Leave -= leaveHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
				}
				_sprKeyPersons = value;
				spread = _sprKeyPersons;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.MouseDown += mouseDownHandler;
					spread.Enter += enterHandler;
					spread.Leave += leaveHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprKeyPersons_Sheet1
		{
			get
			{
				return _sprKeyPersons_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprKeyPersons_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label230
		{
			get
			{
				return _Label230;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label230 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprShareHolder
		{
			get
			{
				return _sprShareHolder;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprShareHolder_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprShareHolder_MouseDown);
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprShareHolder_ComboCloseUp);
				System.EventHandler leaveHandler = new System.EventHandler(sprShareHolder_Leave);
				System.EventHandler enterHandler = new System.EventHandler(sprShareHolder_Enter);
				FarPoint.Win.Spread.FpSpread spread = _sprShareHolder;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.MouseDown -= mouseDownHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
					spread.Leave -= leaveHandler;
					spread.Enter -= enterHandler;
				}
				_sprShareHolder = value;
				spread = _sprShareHolder;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.MouseDown += mouseDownHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
					spread.Leave += leaveHandler;
					spread.Enter += enterHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprShareHolder_Sheet1
		{
			get
			{
				return _sprShareHolder_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprShareHolder_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label238
		{
			get
			{
				return _Label238;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label238 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprNatureOFCompany
		{
			get
			{
				return _sprNatureOFCompany;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprNatureOFCompany = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprNatureOFCompany_Sheet1
		{
			get
			{
				return _sprNatureOFCompany_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprNatureOFCompany_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label240
		{
			get
			{
				return _Label240;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label240 = value;
			}
		}
	}
}

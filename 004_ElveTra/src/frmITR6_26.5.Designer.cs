using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		internal virtual TextBox txtTxReliefUS90A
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

		internal virtual TextBox txtTotTaxOnFSI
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

		internal virtual Label Label114
		{
			get
			{
				return _Label114;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label114 = value;
			}
		}

		internal virtual TextBox txtTotIncDTANotAppl
		{
			get
			{
				return _txtTotIncDTANotAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotIncDTANotAppl_TextChanged;
				TextBox txtTotIncDTANotAppl = _txtTotIncDTANotAppl;
				if (txtTotIncDTANotAppl != null)
				{
					txtTotIncDTANotAppl.TextChanged -= value2;
				}
				_txtTotIncDTANotAppl = value;
				txtTotIncDTANotAppl = _txtTotIncDTANotAppl;
				if (txtTotIncDTANotAppl != null)
				{
					txtTotIncDTANotAppl.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label3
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

		internal virtual TextBox txtTotIncDTAAppl
		{
			get
			{
				return _txtTotIncDTAAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotIncDTAAppl_TextChanged;
				TextBox txtTotIncDTAAppl = _txtTotIncDTAAppl;
				if (txtTotIncDTAAppl != null)
				{
					txtTotIncDTAAppl.TextChanged -= value2;
				}
				_txtTotIncDTAAppl = value;
				txtTotIncDTAAppl = _txtTotIncDTAAppl;
				if (txtTotIncDTAAppl != null)
				{
					txtTotIncDTAAppl.TextChanged += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
		{
			get
			{
				return _sprITR2SchdTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchdTR_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprITR2SchdTR_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprITR2SchdTR_ComboCloseUp;
				KeyEventHandler value5 = sprITR2SchdTR_KeyDown;
				KeyEventHandler value6 = sprITR2SchdTR_KeyUp;
				MouseEventHandler value7 = sprITR2SchdTR_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchdTR = _sprITR2SchdTR;
				if (sprITR2SchdTR != null)
				{
					sprITR2SchdTR.Advance -= value2;
					sprITR2SchdTR.Change -= value3;
					sprITR2SchdTR.ComboCloseUp -= value4;
					sprITR2SchdTR.KeyDown -= value5;
					sprITR2SchdTR.KeyUp -= value6;
					sprITR2SchdTR.MouseDown -= value7;
				}
				_sprITR2SchdTR = value;
				sprITR2SchdTR = _sprITR2SchdTR;
				if (sprITR2SchdTR != null)
				{
					sprITR2SchdTR.Advance += value2;
					sprITR2SchdTR.Change += value3;
					sprITR2SchdTR.ComboCloseUp += value4;
					sprITR2SchdTR.KeyDown += value5;
					sprITR2SchdTR.KeyUp += value6;
					sprITR2SchdTR.MouseDown += value7;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}

		internal virtual Label Label200
		{
			get
			{
				return _Label200;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label200 = value;
			}
		}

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

		internal virtual TabPage TabPage18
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

		internal virtual Label Label113
		{
			get
			{
				return _Label113;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label113 = value;
			}
		}

		internal virtual TabPage TabPage14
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

		internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get
			{
				return _sprValidation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler value2 = sprValidation_CellClick;
				FarPoint.Win.Spread.FpSpread sprValidation = _sprValidation;
				if (sprValidation != null)
				{
					sprValidation.CellClick -= value2;
				}
				_sprValidation = value;
				sprValidation = _sprValidation;
				if (sprValidation != null)
				{
					sprValidation.CellClick += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}

		internal virtual Label Label125
		{
			get
			{
				return _Label125;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label125 = value;
			}
		}

		internal virtual Label Label6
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

		internal virtual TextBox txtOldCompanyName
		{
			get
			{
				return _txtOldCompanyName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOldCompanyName = value;
			}
		}

		internal virtual Label Label279
		{
			get
			{
				return _Label279;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}

		internal virtual ComboBox cboCompanyType
		{
			get
			{
				return _cboCompanyType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCompanyType = value;
			}
		}

		internal virtual Label Label29
		{
			get
			{
				return _Label29;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label29 = value;
			}
		}

		internal virtual ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}

		internal virtual Label Label33
		{
			get
			{
				return _Label33;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprHoldingStatus_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprHoldingStatus_ComboCloseUp;
				MouseEventHandler value4 = sprHoldingStatus_MouseDown;
				EventHandler value5 = sprHoldingStatus_Leave;
				EventHandler value6 = sprHoldingStatus_Enter;
				FarPoint.Win.Spread.FpSpread sprHoldingStatus = _sprHoldingStatus;
				if (sprHoldingStatus != null)
				{
					sprHoldingStatus.Advance -= value2;
					sprHoldingStatus.ComboCloseUp -= value3;
					sprHoldingStatus.MouseDown -= value4;
					sprHoldingStatus.Leave -= value5;
					sprHoldingStatus.Enter -= value6;
				}
				_sprHoldingStatus = value;
				sprHoldingStatus = _sprHoldingStatus;
				if (sprHoldingStatus != null)
				{
					sprHoldingStatus.Advance += value2;
					sprHoldingStatus.ComboCloseUp += value3;
					sprHoldingStatus.MouseDown += value4;
					sprHoldingStatus.Leave += value5;
					sprHoldingStatus.Enter += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHoldingStatus_Sheet1
		{
			get
			{
				return _sprHoldingStatus_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprHoldingStatus_Sheet1 = value;
			}
		}

		internal virtual ComboBox cboHoldingStatus
		{
			get
			{
				return _cboHoldingStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = cboHoldingStatus_SelectedIndexChanged;
				ComboBox cboHoldingStatus = _cboHoldingStatus;
				if (cboHoldingStatus != null)
				{
					cboHoldingStatus.SelectedIndexChanged -= value2;
				}
				_cboHoldingStatus = value;
				cboHoldingStatus = _cboHoldingStatus;
				if (cboHoldingStatus != null)
				{
					cboHoldingStatus.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual Label Label209
		{
			get
			{
				return _Label209;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label209 = value;
			}
		}

		internal virtual TabPage TabPage29
		{
			get
			{
				return _TabPage29;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprBusiness_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprBusiness_ComboCloseUp;
				MouseEventHandler value4 = sprBusiness_MouseDown;
				EventHandler value5 = sprBusiness_Leave;
				EventHandler value6 = sprBusiness_Enter;
				FarPoint.Win.Spread.FpSpread sprBusiness = _sprBusiness;
				if (sprBusiness != null)
				{
					sprBusiness.Advance -= value2;
					sprBusiness.ComboCloseUp -= value3;
					sprBusiness.MouseDown -= value4;
					sprBusiness.Leave -= value5;
					sprBusiness.Enter -= value6;
				}
				_sprBusiness = value;
				sprBusiness = _sprBusiness;
				if (sprBusiness != null)
				{
					sprBusiness.Advance += value2;
					sprBusiness.ComboCloseUp += value3;
					sprBusiness.MouseDown += value4;
					sprBusiness.Leave += value5;
					sprBusiness.Enter += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBusiness_Sheet1
		{
			get
			{
				return _sprBusiness_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBusiness_Sheet1 = value;
			}
		}

		internal virtual Label Label228
		{
			get
			{
				return _Label228;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprKeyPersons_Advance;
				MouseEventHandler value3 = sprKeyPersons_MouseDown;
				EventHandler value4 = sprKeyPersons_Enter;
				EventHandler value5 = sprKeyPersons_Leave;
				FarPoint.Win.Spread.EditorNotifyEventHandler value6 = sprKeyPersons_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread sprKeyPersons = _sprKeyPersons;
				if (sprKeyPersons != null)
				{
					sprKeyPersons.Advance -= value2;
					sprKeyPersons.MouseDown -= value3;
					sprKeyPersons.Enter -= value4;
					sprKeyPersons.Leave -= value5;
					sprKeyPersons.ComboCloseUp -= value6;
				}
				_sprKeyPersons = value;
				sprKeyPersons = _sprKeyPersons;
				if (sprKeyPersons != null)
				{
					sprKeyPersons.Advance += value2;
					sprKeyPersons.MouseDown += value3;
					sprKeyPersons.Enter += value4;
					sprKeyPersons.Leave += value5;
					sprKeyPersons.ComboCloseUp += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprKeyPersons_Sheet1
		{
			get
			{
				return _sprKeyPersons_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprKeyPersons_Sheet1 = value;
			}
		}

		internal virtual Label Label230
		{
			get
			{
				return _Label230;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprShareHolder_Advance;
				MouseEventHandler value3 = sprShareHolder_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprShareHolder_ComboCloseUp;
				EventHandler value5 = sprShareHolder_Leave;
				EventHandler value6 = sprShareHolder_Enter;
				FarPoint.Win.Spread.FpSpread sprShareHolder = _sprShareHolder;
				if (sprShareHolder != null)
				{
					sprShareHolder.Advance -= value2;
					sprShareHolder.MouseDown -= value3;
					sprShareHolder.ComboCloseUp -= value4;
					sprShareHolder.Leave -= value5;
					sprShareHolder.Enter -= value6;
				}
				_sprShareHolder = value;
				sprShareHolder = _sprShareHolder;
				if (sprShareHolder != null)
				{
					sprShareHolder.Advance += value2;
					sprShareHolder.MouseDown += value3;
					sprShareHolder.ComboCloseUp += value4;
					sprShareHolder.Leave += value5;
					sprShareHolder.Enter += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprShareHolder_Sheet1
		{
			get
			{
				return _sprShareHolder_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprShareHolder_Sheet1 = value;
			}
		}

		internal virtual Label Label238
		{
			get
			{
				return _Label238;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprNatureOFCompany_Sheet1 = value;
			}
		}

		internal virtual Label Label240
		{
			get
			{
				return _Label240;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label240 = value;
			}
		}

		internal virtual Panel Panel97
		{
			get
			{
				return _Panel97;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel97 = value;
			}
		}

		internal virtual Button Button92
		{
			get
			{
				return _Button92;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Button92 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread92
		{
			get
			{
				return _FpSpread92;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread92 = value;
			}
		}

		internal virtual Button Button97
		{
			get
			{
				return _Button97;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Button97 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread97
		{
			get
			{
				return _FpSpread97;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread97 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView1
		{
			get
			{
				return _SheetView1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView1 = value;
			}
		}

		internal virtual Panel Panel103
		{
			get
			{
				return _Panel103;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel103 = value;
			}
		}

		internal virtual Button Button98
		{
			get
			{
				return _Button98;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Button98 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread98
		{
			get
			{
				return _FpSpread98;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread98 = value;
			}
		}

		internal virtual Panel Panel104
		{
			get
			{
				return _Panel104;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel104 = value;
			}
		}

		internal virtual Button Button99
		{
			get
			{
				return _Button99;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Button99 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread99
		{
			get
			{
				return _FpSpread99;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread99 = value;
			}
		}

		internal virtual Panel Panel105
		{
			get
			{
				return _Panel105;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel105 = value;
			}
		}

		internal virtual Button Button100
		{
			get
			{
				return _Button100;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Button100 = value;
			}
		}
	}
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
		{
			get
			{
				return _sprDeduction35_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction35_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get
			{
				return _sprSetOffCY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprSetOffCY_MouseDown);
				FarPoint.Win.Spread.FpSpread obj = _sprSetOffCY;
				if ((obj != null))
				{
					obj.MouseDown -= obj_MouseDown;
				}
				_sprSetOffCY = value;
				obj = _sprSetOffCY;
				if ((obj != null))
				{
					obj.MouseDown += obj_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get
			{
				return _sprSetOffCY_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY_Sheet1 = value;
			}
		}
		internal virtual TextBox txtNetAgriIncome
		{
			get
			{
				return _txtNetAgriIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj_TextChanged = new EventHandler(txtGrossAgri_TextChanged);
				EventHandler obj_TextChanged1 = new EventHandler(txtNetAgriIncome_TextChanged);
				TextBox obj = _txtNetAgriIncome;
				if ((obj != null))
				{
					obj.TextChanged -= obj_TextChanged;
					obj.TextChanged -= obj_TextChanged1;
				}
				_txtNetAgriIncome = value;
				obj = _txtNetAgriIncome;
				if ((obj != null))
				{
					obj.TextChanged += obj_TextChanged;
					obj.TextChanged += obj_TextChanged1;
				}
			}
		}
		internal virtual Label Label103
		{
			get
			{
				return _Label103;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label103 = value;
			}
		}
		internal virtual TextBox txtUnabsorbedAgriIncome
		{
			get
			{
				return _txtUnabsorbedAgriIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj_TextChanged = new EventHandler(txtExpenditureIncome_TextChanged);
				TextBox obj = _txtUnabsorbedAgriIncome;
				if ((obj != null))
				{
					obj.TextChanged -= obj_TextChanged;
				}
				_txtUnabsorbedAgriIncome = value;
				obj = _txtUnabsorbedAgriIncome;
				if ((obj != null))
				{
					obj.TextChanged += obj_TextChanged;
				}
			}
		}
		internal virtual Label Label105
		{
			get
			{
				return _Label105;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label105 = value;
			}
		}
		internal virtual TextBox txtExpenditureIncome
		{
			get
			{
				return _txtExpenditureIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj_TextChanged = new EventHandler(txtExpenditureIncome_TextChanged);
				TextBox obj = _txtExpenditureIncome;
				if ((obj != null))
				{
					obj.TextChanged -= obj_TextChanged;
				}
				_txtExpenditureIncome = value;
				obj = _txtExpenditureIncome;
				if ((obj != null))
				{
					obj.TextChanged += obj_TextChanged;
				}
			}
		}
		internal virtual Label Label122
		{
			get
			{
				return _Label122;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label122 = value;
			}
		}
		internal virtual Label Label290
		{
			get
			{
				return _Label290;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label290 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAG_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAG_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprITR2SchFAG_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprITR2SchFAG_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAG_MouseDown);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAG_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAG_Leave);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAG;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
				}
				_sprITR2SchFAG = value;
				obj = _sprITR2SchFAG;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return _sprITR2SchFAG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAG_Sheet1 = value;
			}
		}
		internal virtual Label Label116
		{
			get
			{
				return _Label116;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label116 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			get
			{
				return _sprITR2SchFAF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAF_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAF_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprITR2SchFAF_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprITR2SchFAF_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAF_MouseDown);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAF_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAF_Leave);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAF;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
				}
				_sprITR2SchFAF = value;
				obj = _sprITR2SchFAF;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get
			{
				return _sprITR2SchFAF_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAF_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get
			{
				return _sprITR2SchFAE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAE_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAE_ComboCloseUp);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAE_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAE_Leave);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAE_MouseDown);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAE;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
					obj.MouseDown -= obj_MouseDown;
				}
				_sprITR2SchFAE = value;
				obj = _sprITR2SchFAE;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
					obj.MouseDown += obj_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return _sprITR2SchFAE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAE_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get
			{
				return _sprITR2SchFAD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAD_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAD_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprITR2SchFAD_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprITR2SchFAD_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAD_MouseDown);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAD_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAD_Leave);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAD;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
				}
				_sprITR2SchFAD = value;
				obj = _sprITR2SchFAD;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
		{
			get
			{
				return _sprITR2SchFAD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAD_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
		{
			get
			{
				return _sprITR2SchFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAC_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprITR2SchFAC_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprITR2SchFAC_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAC_MouseDown);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAC_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAC_Leave);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAC;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
				}
				_sprITR2SchFAC = value;
				obj = _sprITR2SchFAC;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
		{
			get
			{
				return _sprITR2SchFAB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAB_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprITR2SchFAB_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprITR2SchFAB_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprITR2SchFAB_MouseDown);
				EventHandler obj_Enter = new EventHandler(sprITR2SchFAB_Enter);
				EventHandler obj_Leave = new EventHandler(sprITR2SchFAB_Leave);
				FarPoint.Win.Spread.FpSpread obj = _sprITR2SchFAB;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Enter -= obj_Enter;
					obj.Leave -= obj_Leave;
				}
				_sprITR2SchFAB = value;
				obj = _sprITR2SchFAB;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Enter += obj_Enter;
					obj.Leave += obj_Leave;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
		{
			get
			{
				return _sprSchITR2FAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler obj_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp);
				KeyEventHandler obj_KeyDown = new KeyEventHandler(sprSchITR2FAA_KeyDown);
				KeyEventHandler obj_KeyUp = new KeyEventHandler(sprSchITR2FAA_KeyUp);
				MouseEventHandler obj_MouseDown = new MouseEventHandler(sprSchITR2FAA_MouseDown);
				EventHandler obj_Leave = new EventHandler(sprSchITR2FAA_Leave);
				EventHandler obj_Enter = new EventHandler(sprSchITR2FAA_Enter);
				FarPoint.Win.Spread.FpSpread obj = _sprSchITR2FAA;
				if ((obj != null))
				{
					obj.Advance -= obj_Advance;
					obj.ComboCloseUp -= obj_ComboCloseUp;
					obj.KeyDown -= obj_KeyDown;
					obj.KeyUp -= obj_KeyUp;
					obj.MouseDown -= obj_MouseDown;
					obj.Leave -= obj_Leave;
					obj.Enter -= obj_Enter;
				}
				_sprSchITR2FAA = value;
				obj = _sprSchITR2FAA;
				if ((obj != null))
				{
					obj.Advance += obj_Advance;
					obj.ComboCloseUp += obj_ComboCloseUp;
					obj.KeyDown += obj_KeyDown;
					obj.KeyUp += obj_KeyUp;
					obj.MouseDown += obj_MouseDown;
					obj.Leave += obj_Leave;
					obj.Enter += obj_Enter;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}
		internal virtual Label Label121
		{
			get
			{
				return _Label121;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label121 = value;
			}
		}
		internal virtual Label Label120
		{
			get
			{
				return _Label120;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label120 = value;
			}
		}
		internal virtual Label Label119
		{
			get
			{
				return _Label119;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label119 = value;
			}
		}
		internal virtual Label Label118
		{
			get
			{
				return _Label118;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label118 = value;
			}
		}
		internal virtual Label Label117
		{
			get
			{
				return _Label117;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label117 = value;
			}
		}
		internal virtual Label Label123
		{
			get
			{
				return _Label123;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label123 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDCG
		{
			get
			{
				return _sprDCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDCG_Change);
				FarPoint.Win.Spread.FpSpread obj = _sprDCG;
				if ((obj != null))
				{
					obj.Change -= obj_Change;
				}
				_sprDCG = value;
				obj = _sprDCG;
				if ((obj != null))
				{
					obj.Change += obj_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
		{
			get
			{
				return _sprDCG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDCG_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDEP
		{
			get
			{
				return _sprDEP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDEP_Change);
				FarPoint.Win.Spread.FpSpread obj = _sprDEP;
				if ((obj != null))
				{
					obj.Change -= obj_Change;
				}
				_sprDEP = value;
				obj = _sprDEP;
				if ((obj != null))
				{
					obj.Change += obj_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
		{
			get
			{
				return _sprDEP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDEP_Sheet1 = value;
			}
		}
	}
}

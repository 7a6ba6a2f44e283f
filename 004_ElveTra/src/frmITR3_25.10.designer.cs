using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;

namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{
		internal virtual Label Label369
		{
			get
			{
				return _Label369;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label369 = value;
			}
		}

		internal virtual Label Label366
		{
			get
			{
				return _Label366;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label366 = value;
			}
		}

		internal virtual Label Label234
		{
			get
			{
				return _Label234;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label234 = value;
			}
		}

		internal virtual TextBox txtIncChrgAtSpecialRate
		{
			get
			{
				return _txtIncChrgAtSpecialRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtWinningFromLotteries_TextChanged;
				TextBox txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					txtIncChrgAtSpecialRate.TextChanged -= eventHandler;
				}
				_txtIncChrgAtSpecialRate = value;
				txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					txtIncChrgAtSpecialRate.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtWinningFromLotteries
		{
			get
			{
				return _txtWinningFromLotteries;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtWinningFromLotteries_TextChanged;
				TextBox txtWinningFromLotteries = _txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					txtWinningFromLotteries.TextChanged -= eventHandler;
				}
				_txtWinningFromLotteries = value;
				txtWinningFromLotteries = _txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					txtWinningFromLotteries.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label233
		{
			get
			{
				return _Label233;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label233 = value;
			}
		}

		internal virtual Label Label232
		{
			get
			{
				return _Label232;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label232 = value;
			}
		}

		internal virtual Label Label149
		{
			get
			{
				return _Label149;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual Label Label154
		{
			get
			{
				return _Label154;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label154 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80RA
		{
			get
			{
				return _spr80RA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80RA_Advance;
				MouseEventHandler mouseDownHandler = spr80RA_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80RA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80RA_EditChange;
				EventHandler enterHandler = spr80RA_Enter;
				EventHandler leaveHandler = spr80RA_Leave;
				FarPoint.Win.Spread.FpSpread spr80RA = _spr80RA;
				if (spr80RA != null)
				{
					spr80RA.Advance -= advanceHandler;
					spr80RA.MouseDown -= mouseDownHandler;
					spr80RA.Change -= changeHandler;
					spr80RA.EditChange -= editChangeHandler;
					spr80RA.Enter -= enterHandler;
					spr80RA.Leave -= leaveHandler;
				}
				_spr80RA = value;
				spr80RA = _spr80RA;
				if (spr80RA != null)
				{
					spr80RA.Advance += advanceHandler;
					spr80RA.MouseDown += mouseDownHandler;
					spr80RA.Change += changeHandler;
					spr80RA.EditChange += editChangeHandler;
					spr80RA.Enter += enterHandler;
					spr80RA.Leave += leaveHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get
			{
				return _spr80RA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80RA_Sheet1 = value;
			}
		}

		internal virtual TextBox txt80RAOthMode
		{
			get
			{
				return _txt80RAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAOthMode = value;
			}
		}

		internal virtual TextBox txt80RACash
		{
			get
			{
				return _txt80RACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RACash = value;
			}
		}

		internal virtual TextBox txt80RAEligibleDon
		{
			get
			{
				return _txt80RAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAEligibleDon = value;
			}
		}

		internal virtual TextBox txt8RADonation
		{
			get
			{
				return _txt8RADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt8RADonation = value;
			}
		}

		internal virtual Label Label235
		{
			get
			{
				return _Label235;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}

		internal virtual TextBox txtExemptDTAA
		{
			get
			{
				return _txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtOtherExemptIncome_TextChanged;
				TextBox txtExemptDTAA = _txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged -= eventHandler;
				}
				_txtExemptDTAA = value;
				txtExemptDTAA = _txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprEmtDTAA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprEmtDTAA_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprEmtDTAA_Advance;
				EventHandler enterHandler = sprEmtDTAA_Enter;
				EventHandler leaveHandler = sprEmtDTAA_Leave;
				MouseEventHandler mouseDownHandler = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.FpSpread sprEmtDTAA = _sprEmtDTAA;
				if (sprEmtDTAA != null)
				{
					sprEmtDTAA.Change -= changeHandler;
					sprEmtDTAA.ComboCloseUp -= comboCloseUpHandler;
					sprEmtDTAA.Advance -= advanceHandler;
					sprEmtDTAA.Enter -= enterHandler;
					sprEmtDTAA.Leave -= leaveHandler;
					sprEmtDTAA.MouseDown -= mouseDownHandler;
				}
				_sprEmtDTAA = value;
				sprEmtDTAA = _sprEmtDTAA;
				if (sprEmtDTAA != null)
				{
					sprEmtDTAA.Change += changeHandler;
					sprEmtDTAA.ComboCloseUp += comboCloseUpHandler;
					sprEmtDTAA.Advance += advanceHandler;
					sprEmtDTAA.Enter += enterHandler;
					sprEmtDTAA.Leave += leaveHandler;
					sprEmtDTAA.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}

		internal virtual Label Label236
		{
			get
			{
				return _Label236;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprEIagri_Advance;
				EventHandler enterHandler = sprEIagri_Enter;
				EventHandler leaveHandler = sprEIagri_Leave;
				MouseEventHandler mouseDownHandler = sprEIagri_MouseDown;
				FarPoint.Win.Spread.FpSpread sprEIagri = _sprEIagri;
				if (sprEIagri != null)
				{
					sprEIagri.Advance -= advanceHandler;
					sprEIagri.Enter -= enterHandler;
					sprEIagri.Leave -= leaveHandler;
					sprEIagri.MouseDown -= mouseDownHandler;
				}
				_sprEIagri = value;
				sprEIagri = _sprEIagri;
				if (sprEIagri != null)
				{
					sprEIagri.Advance += advanceHandler;
					sprEIagri.Enter += enterHandler;
					sprEIagri.Leave += leaveHandler;
					sprEIagri.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}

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

		internal virtual TextBox txtExemptPass
		{
			get
			{
				return _txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtOtherExemptIncome_TextChanged;
				TextBox txtExemptPass = _txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged -= eventHandler;
				}
				_txtExemptPass = value;
				txtExemptPass = _txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label296
		{
			get
			{
				return _Label296;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label296 = value;
			}
		}

		internal virtual Label Label349
		{
			get
			{
				return _Label349;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}

		internal virtual Label Label306
		{
			get
			{
				return _Label306;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}

		internal virtual Label Label297
		{
			get
			{
				return _Label297;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label297 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
		{
			get
			{
				return _sprSchITR2FA4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprSchITR2FA4_ComboCloseUp;
				MouseEventHandler mouseDownHandler = sprSchITR2FA4_MouseDown;
				EventHandler enterHandler = sprSchITR2FA4_Enter;
				EventHandler leaveHandler = sprSchITR2FA4_Leave;
				FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA4;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp -= comboCloseUpHandler;
					sprSchITR2FA.MouseDown -= mouseDownHandler;
					sprSchITR2FA.Enter -= enterHandler;
					sprSchITR2FA.Leave -= leaveHandler;
				}
				_sprSchITR2FA4 = value;
				sprSchITR2FA = _sprSchITR2FA4;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp += comboCloseUpHandler;
					sprSchITR2FA.MouseDown += mouseDownHandler;
					sprSchITR2FA.Enter += enterHandler;
					sprSchITR2FA.Leave += leaveHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
		{
			get
			{
				return _sprSchITR2FA4_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA4_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
		{
			get
			{
				return _sprSchITR2FA3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprSchITR2FA3_ComboCloseUp;
				MouseEventHandler mouseDownHandler = sprSchITR2FA3_MouseDown;
				EventHandler enterHandler = sprSchITR2FA3_Enter;
				EventHandler leaveHandler = sprSchITR2FA3_Leave;
				FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA3;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp -= comboCloseUpHandler;
					sprSchITR2FA.MouseDown -= mouseDownHandler;
					sprSchITR2FA.Enter -= enterHandler;
					sprSchITR2FA.Leave -= leaveHandler;
				}
				_sprSchITR2FA3 = value;
				sprSchITR2FA = _sprSchITR2FA3;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp += comboCloseUpHandler;
					sprSchITR2FA.MouseDown += mouseDownHandler;
					sprSchITR2FA.Enter += enterHandler;
					sprSchITR2FA.Leave += leaveHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
		{
			get
			{
				return _sprSchITR2FA3_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA3_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
		{
			get
			{
				return _sprSchITR2FA2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprSchITR2FA2_ComboCloseUp;
				MouseEventHandler mouseDownHandler = sprSchITR2FA2_MouseDown;
				EventHandler enterHandler = sprSchITR2FA2_Enter;
				EventHandler leaveHandler = sprSchITR2FA2_Leave;
				FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA2;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp -= comboCloseUpHandler;
					sprSchITR2FA.MouseDown -= mouseDownHandler;
					sprSchITR2FA.Enter -= enterHandler;
					sprSchITR2FA.Leave -= leaveHandler;
				}
				_sprSchITR2FA2 = value;
				sprSchITR2FA = _sprSchITR2FA2;
				if (sprSchITR2FA != null)
				{
					sprSchITR2FA.ComboCloseUp += comboCloseUpHandler;
					sprSchITR2FA.MouseDown += mouseDownHandler;
					sprSchITR2FA.Enter += enterHandler;
					sprSchITR2FA.Leave += leaveHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
		{
			get
			{
				return _sprSchITR2FA2_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA2_Sheet1 = value;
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

		internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
		{
			get
			{
				return _sprManuAc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprManu_Ac_Ind_Change;
				FarPoint.Win.Spread.FpSpread sprManuAc = _sprManuAc;
				if (sprManuAc != null)
				{
					sprManuAc.Change -= eventHandler;
				}
				_sprManuAc = value;
				sprManuAc = _sprManuAc;
				if (sprManuAc != null)
				{
					sprManuAc.Change += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
		{
			get
			{
				return _sprManuAc_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprManuAc_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTrading
		{
			get
			{
				return _sprTrading;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprTrading_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = sprTrading_ButtonClicked;
				FarPoint.Win.Spread.FpSpread sprTrading = _sprTrading;
				if (sprTrading != null)
				{
					sprTrading.Change -= changeHandler;
					sprTrading.ButtonClicked -= buttonClickedHandler;
				}
				_sprTrading = value;
				sprTrading = _sprTrading;
				if (sprTrading != null)
				{
					sprTrading.Change += changeHandler;
					sprTrading.ButtonClicked += buttonClickedHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
		{
			get
			{
				return _sprTrading_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTrading_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = sprSTCGLand_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprSTCGLand_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSTCGLand_Advance;
				FarPoint.Win.Spread.FpSpread sprSTCGLand = _sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked -= buttonClickedHandler;
					sprSTCGLand.Change -= changeHandler;
					sprSTCGLand.Advance -= advanceHandler;
				}
				_sprSTCGLand = value;
				sprSTCGLand = _sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked += buttonClickedHandler;
					sprSTCGLand.Change += changeHandler;
					sprSTCGLand.Advance += advanceHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = sprLTCGLand_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprLTCGLand_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprLTCGLand_Advance;
				FarPoint.Win.Spread.FpSpread sprLTCGLand = _sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked -= buttonClickedHandler;
					sprLTCGLand.Change -= changeHandler;
					sprLTCGLand.Advance -= advanceHandler;
				}
				_sprLTCGLand = value;
				sprLTCGLand = _sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked += buttonClickedHandler;
					sprLTCGLand.Change += changeHandler;
					sprLTCGLand.Advance += advanceHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}

		internal virtual GroupBox grbITRDetails
		{
			get
			{
				return _grbITRDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbITRDetails = value;
			}
		}
	}
}

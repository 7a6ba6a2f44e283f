using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

    namespace ElveTra
{

    public partial class frmITR3U_25 : System.Windows.Forms.Form
	{

		internal virtual System.Windows.Forms.Label Label99
		{
			get
			{
				return _Label99;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label99 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
		{
			get
			{
				return _txtNetTaxLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtNetTaxLiability_TextChanged;
				var withBlock = _txtNetTaxLiability;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtNetTaxLiability = value;
				withBlock = _txtNetTaxLiability;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label98
		{
			get
			{
				return _Label98;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label98 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label97
		{
			get
			{
				return _Label97;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label97 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label141
		{
			get
			{
				return _Label141;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label141 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label272
		{
			get
			{
				return _Label272;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label272 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label273
		{
			get
			{
				return _Label273;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label273 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label274
		{
			get
			{
				return _Label274;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label274 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label275
		{
			get
			{
				return _Label275;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label275 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label276
		{
			get
			{
				return _Label276;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label276 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSITAXTotal
		{
			get
			{
				return _txtSITAXTotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtSchdSITotal_TextChanged;
				var withBlock = _txtSITAXTotal;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtSITAXTotal = value;
				withBlock = _txtSITAXTotal;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSchdSITotal
		{
			get
			{
				return _txtSchdSITotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtSchdSITotal_TextChanged;
				var withBlock = _txtSchdSITotal;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtSchdSITotal = value;
				withBlock = _txtSchdSITotal;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
		{
			get
			{
				return _sprIncChargebleIT3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprIncChargebleIT3_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprIncChargebleIT3_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprIncChargebleIT3_Advance;
				MouseEventHandler MouseEventHandler = sprIncChargebleIT3_MouseDown;
				EventHandler eventHandler = sprIncChargebleIT3_Enter;
				EventHandler eventHandler1 = sprIncChargebleIT3_Leave;
				var withBlock = _sprIncChargebleIT3;
				if (withBlock != null)
				{
					withBlock.Change -= ChangeEventHandler;
					withBlock.ComboCloseUp -= EditorNotifyEventHandler;
					withBlock.Advance -= AdvanceEventHandler;
					withBlock.MouseDown -= MouseEventHandler;
					withBlock.Enter -= eventHandler;
					withBlock.Leave -= eventHandler1;

				}
				_sprIncChargebleIT3 = value;
				withBlock = _sprIncChargebleIT3;
				if (withBlock != null)
				{
					withBlock.Change += ChangeEventHandler;
					withBlock.ComboCloseUp += EditorNotifyEventHandler;
					withBlock.Advance += AdvanceEventHandler;
					withBlock.MouseDown += MouseEventHandler;
					withBlock.Enter += eventHandler;
					withBlock.Leave += eventHandler1;

				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
		{
			get
			{
				return _sprIncChargebleIT3_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprIncChargebleIT3_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
		{
			get
			{
				return _txtTaxReliefAY;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxReliefAY = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSellerTDS
		{
			get
			{
				return _txtSellerTDS;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotalTDS16_TextChanged;
				var withBlock = _txtSellerTDS;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtSellerTDS = value;
				withBlock = _txtSellerTDS;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label277
		{
			get
			{
				return _Label277;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label277 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label278
		{
			get
			{
				return _Label278;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label278 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
		{
			get
			{
				return _sprTDS26QB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDS26QB_Advance;
				MouseEventHandler MouseEventHandler = sprTDS26QB_MouseDown;
				EventHandler eventHandler = sprTDS26QB_Enter;
				EventHandler eventHandler1 = sprTDS26QB_Leave;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDS26QB_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDS26QB_ComboCloseUp;
				var withBlock = _sprTDS26QB;
				if (withBlock != null)
				{
					withBlock.Advance -= AdvanceEventHandler;
					withBlock.MouseDown -= MouseEventHandler;
					withBlock.Enter -= eventHandler;
					withBlock.Leave -= eventHandler1;
					withBlock.Change -= ChangeEventHandler;
					withBlock.ComboCloseUp -= EditorNotifyEventHandler;

				}
				_sprTDS26QB = value;
				withBlock = _sprTDS26QB;
				if (withBlock != null)
				{
					withBlock.Advance += AdvanceEventHandler;
					withBlock.MouseDown += MouseEventHandler;
					withBlock.Enter += eventHandler;
					withBlock.Leave += eventHandler1;
					withBlock.Change += ChangeEventHandler;
					withBlock.ComboCloseUp += EditorNotifyEventHandler;

				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
		{
			get
			{
				return _sprTDS26QB_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS26QB_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.PictureBox picValidateXML
		{
			get
			{
				return _picValidateXML;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = picValidateXML_Click;
				EventHandler eventHandler1 = picValidateXML_MouseEnter;
				var withBlock = _picValidateXML;
				if (withBlock != null)
				{
					withBlock.Click -= eventHandler;
					withBlock.MouseEnter -= eventHandler1;
				}
				_picValidateXML = value;
				withBlock = _picValidateXML;
				if (withBlock != null)
				{
					withBlock.Click += eventHandler;
					withBlock.MouseEnter += eventHandler1;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolTip ToolTip1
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

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
		{
			get
			{
				return _sprCGSetOffLOsses;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGSetOffLOsses_Change;
				var withBlock = _sprCGSetOffLOsses;
				if (withBlock != null)
				{
					withBlock.Change -= ChangeEventHandler;
				}
				_sprCGSetOffLOsses = value;
				withBlock = _sprCGSetOffLOsses;
				if (withBlock != null)
				{
					withBlock.Change += ChangeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
		{
			get
			{
				return _sprCGSetOffLOsses_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGSetOffLOsses_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label255
		{
			get
			{
				return _Label255;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label255 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label258
		{
			get
			{
				return _Label258;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label258 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label259
		{
			get
			{
				return _Label259;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label259 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label260
		{
			get
			{
				return _Label260;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label260 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
		{
			get
			{
				return _cboYNOutsideIndia;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboYNOutsideIndia = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label261
		{
			get
			{
				return _Label261;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label261 = value;
			}
		}

		internal virtual System.Windows.Forms.Panel pnlSTCG4
		{
			get
			{
				return _pnlSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlSTCG4 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
		{
			get
			{
				return _sprSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprSTCG4_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprSTCG4_ComboCloseUp;
				MouseEventHandler MouseEventHandler = sprSTCG4_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprSTCG4_Change;
				var withBlock = _sprSTCG4;
				if (withBlock != null)
				{
					withBlock.Advance -= AdvanceEventHandler;
					withBlock.ComboCloseUp -= EditorNotifyEventHandler;
					withBlock.MouseDown -= MouseEventHandler;
					withBlock.Change -= ChangeEventHandler;

				}
				_sprSTCG4 = value;
				withBlock = _sprSTCG4;
				if (withBlock != null)
				{
					withBlock.Advance += AdvanceEventHandler;
					withBlock.ComboCloseUp += EditorNotifyEventHandler;
					withBlock.MouseDown += MouseEventHandler;
					withBlock.Change += ChangeEventHandler;

				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
		{
			get
			{
				return _sprDeduct9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprDeduct9_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprDeduct9_ComboCloseUp;
				MouseEventHandler MouseEventHandler = sprDeduct9_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprDeduct9_Change;
				var withBlock = _sprDeduct9;
				if (withBlock != null)
				{
					withBlock.Advance -= AdvanceEventHandler;
					withBlock.ComboCloseUp -= EditorNotifyEventHandler;
					withBlock.MouseDown -= MouseEventHandler;
					withBlock.Change -= ChangeEventHandler;

				}
				_sprDeduct9 = value;
				withBlock = _sprDeduct9;
				if (withBlock != null)
				{
					withBlock.Advance += AdvanceEventHandler;
					withBlock.ComboCloseUp += EditorNotifyEventHandler;
					withBlock.MouseDown += MouseEventHandler;
					withBlock.Change += ChangeEventHandler;

				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
		{
			get
			{
				return _sprSTCG4_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG4_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnSTCG4
		{
			get
			{
				return _btnSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btnSTCG4_Click;
				var withBlock = _btnSTCG4;
				if (withBlock != null)
				{
					withBlock.Click -= eventHandler;
				}
				_btnSTCG4 = value;
				withBlock = _btnSTCG4;
				if (withBlock != null)
				{
					withBlock.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Panel pnlLTCG9
		{
			get
			{
				return _pnlLTCG9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlLTCG9 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
		{
			get
			{
				return _sprDeduct9_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct9_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnLTCG9
		{
			get
			{
				return _btnLTCG9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btnLTCG9_Click;
				var withBlock = _btnLTCG9;
				if (withBlock != null)
				{
					withBlock.Click -= eventHandler;
				}
				_btnLTCG9 = value;
				withBlock = _btnLTCG9;
				if (withBlock != null)
				{
					withBlock.Click += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOS2
		{
			get
			{
				return _sprOS2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
			FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprOS2_Advance;
			FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprOS2_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprOS2_ComboCloseUp;
				MouseEventHandler MouseEventHandler = sprOS2_MouseDown;
				EventHandler eventHandler = sprOS2_Enter;
				EventHandler eventHandler1 = sprOS2_Leave;
				var withBlock = _sprOS2;
				if (withBlock != null)
				{
					withBlock.Advance -= AdvanceEventHandler;
				withBlock.Change -= ChangeEventHandler;
					withBlock.ComboCloseUp -= EditorNotifyEventHandler;
					withBlock.MouseDown -= MouseEventHandler;
					withBlock.Enter -= eventHandler;
					withBlock.Leave -= eventHandler1;

				}
				_sprOS2 = value;
				withBlock = _sprOS2;
				if (withBlock != null)
				{
					withBlock.Advance += AdvanceEventHandler;
				withBlock.Change += ChangeEventHandler;
					withBlock.ComboCloseUp += EditorNotifyEventHandler;
					withBlock.MouseDown += MouseEventHandler;
					withBlock.Enter += eventHandler;
					withBlock.Leave += eventHandler1;

				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get
			{
				return _sprOS2_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOS2_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDTAA
		{
			get
			{
				return _txtDTAA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
				EventHandler eventHandler1 = txtWinningFromLotteries_TextChanged;
				var withBlock = _txtDTAA;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
					withBlock.TextChanged -= eventHandler1;
				}
				_txtDTAA = value;
				withBlock = _txtDTAA;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
					withBlock.TextChanged += eventHandler1;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
		{
			get
			{
				return _txtNetAgriIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				var withBlock = _txtNetAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtNetAgriIncome = value;
				withBlock = _txtNetAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label111
		{
			get
			{
				return _Label111;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label111 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
		{
			get
			{
				return _txtUnabsorbedAgriIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				var withBlock = _txtUnabsorbedAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtUnabsorbedAgriIncome = value;
				withBlock = _txtUnabsorbedAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label189
		{
			get
			{
				return _Label189;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label189 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
		{
			get
			{
				return _txtExpenditureIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				var withBlock = _txtExpenditureIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}
				_txtExpenditureIncome = value;
				withBlock = _txtExpenditureIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label201
		{
			get
			{
				return _Label201;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label201 = value;
			}
		}
	}
}

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24 : global::System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label99
		{
			get { return _Label99; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label99 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
		{
			get { return _txtNetTaxLiability; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtNetTaxLiability_TextChanged);
				if (_txtNetTaxLiability != null)
				{
					_txtNetTaxLiability.TextChanged -= handler;
				}

				_txtNetTaxLiability = value;
				if (_txtNetTaxLiability != null)
				{
					_txtNetTaxLiability.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label98
		{
			get { return _Label98; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label98 = value; }
		}
		internal virtual System.Windows.Forms.Label Label97
		{
			get { return _Label97; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label97 = value; }
		}
		internal virtual System.Windows.Forms.Label Label141
		{
			get { return _Label141; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label141 = value; }
		}
		internal virtual System.Windows.Forms.Label Label272
		{
			get { return _Label272; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label272 = value; }
		}
		internal virtual System.Windows.Forms.Label Label273
		{
			get { return _Label273; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label273 = value; }
		}
		internal virtual System.Windows.Forms.Label Label274
		{
			get { return _Label274; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label274 = value; }
		}
		internal virtual System.Windows.Forms.Label Label275
		{
			get { return _Label275; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label275 = value; }
		}
		internal virtual System.Windows.Forms.Label Label276
		{
			get { return _Label276; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label276 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtSITAXTotal
		{
			get { return _txtSITAXTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtSchdSITotal_TextChanged);
				if (_txtSITAXTotal != null)
				{
					_txtSITAXTotal.TextChanged -= handler;
				}

				_txtSITAXTotal = value;
				if (_txtSITAXTotal != null)
				{
					_txtSITAXTotal.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSchdSITotal
		{
			get { return _txtSchdSITotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtSchdSITotal_TextChanged);
				if (_txtSchdSITotal != null)
				{
					_txtSchdSITotal.TextChanged -= handler;
				}

				_txtSchdSITotal = value;
				if (_txtSchdSITotal != null)
				{
					_txtSchdSITotal.TextChanged += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
		{
			get { return _sprIncChargebleIT3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(sprIncChargebleIT3_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler handler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
				FarPoint.Win.Spread.AdvanceEventHandler handler2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprIncChargebleIT3_Advance);
				EventHandler handler3 = new EventHandler(sprIncChargebleIT3_Enter);
				EventHandler handler4 = new EventHandler(sprIncChargebleIT3_Leave);
				MouseEventHandler handler5 = new MouseEventHandler(sprIncChargebleIT3_MouseDown);
				if (_sprIncChargebleIT3 != null)
				{
					_sprIncChargebleIT3.Change -= handler;
					_sprIncChargebleIT3.ComboCloseUp -= handler1;
					_sprIncChargebleIT3.Advance -= handler2;
					_sprIncChargebleIT3.Enter -= handler3;
					_sprIncChargebleIT3.Leave -= handler4;
					_sprIncChargebleIT3.MouseDown -= handler5;
				}

				_sprIncChargebleIT3 = value;
				if (_sprIncChargebleIT3 != null)
				{
					_sprIncChargebleIT3.Change += handler;
					_sprIncChargebleIT3.ComboCloseUp += handler1;
					_sprIncChargebleIT3.Advance += handler2;
					_sprIncChargebleIT3.Enter += handler3;
					_sprIncChargebleIT3.Leave += handler4;
					_sprIncChargebleIT3.MouseDown += handler5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
		{
			get { return _sprIncChargebleIT3_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprIncChargebleIT3_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
		{
			get { return _txtTaxReliefAY; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxReliefAY = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtSellerTDS
		{
			get { return _txtSellerTDS; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtTotalTDS16_TextChanged);
				if (_txtSellerTDS != null)
				{
					_txtSellerTDS.TextChanged -= handler;
				}

				_txtSellerTDS = value;
				if (_txtSellerTDS != null)
				{
					_txtSellerTDS.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label277
		{
			get { return _Label277; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label277 = value; }
		}
		internal virtual System.Windows.Forms.Label Label278
		{
			get { return _Label278; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label278 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
		{
			get { return _sprTDS26QB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
				EventHandler handler1 = new EventHandler(sprTDS26QB_Enter);
				EventHandler handler2 = new EventHandler(sprTDS26QB_Leave);
				MouseEventHandler handler3 = new MouseEventHandler(sprTDS26QB_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler handler4 = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler handler5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_ComboCloseUp);
				if (_sprTDS26QB != null)
				{
					_sprTDS26QB.Advance -= handler;
					_sprTDS26QB.Enter -= handler1;
					_sprTDS26QB.Leave -= handler2;
					_sprTDS26QB.MouseDown -= handler3;
					_sprTDS26QB.Change -= handler4;
					_sprTDS26QB.ComboCloseUp -= handler5;
				}

				_sprTDS26QB = value;
				if (_sprTDS26QB != null)
				{
					_sprTDS26QB.Advance += handler;
					_sprTDS26QB.Enter += handler1;
					_sprTDS26QB.Leave += handler2;
					_sprTDS26QB.MouseDown += handler3;
					_sprTDS26QB.Change += handler4;
					_sprTDS26QB.ComboCloseUp += handler5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
		{
			get { return _sprTDS26QB_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprTDS26QB_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.PictureBox picValidateXML
		{
			get { return _picValidateXML; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(picValidateXML_Click);
				System.EventHandler handler1 = new System.EventHandler(picValidateXML_MouseEnter);
				if (_picValidateXML != null)
				{
					_picValidateXML.Click -= handler;
					_picValidateXML.MouseEnter -= handler1;
				}

				_picValidateXML = value;
				if (_picValidateXML != null)
				{
					_picValidateXML.Click += handler;
					_picValidateXML.MouseEnter += handler1;
				}
			}
		}
		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get { return _ToolTip1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ToolTip1 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
		{
			get { return _sprCGSetOffLOsses; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGSetOffLOsses_Change);
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change -= handler;
				}

				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
		{
			get { return _sprCGSetOffLOsses_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprCGSetOffLOsses_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label255
		{
			get { return _Label255; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label255 = value; }
		}
		internal virtual System.Windows.Forms.Label Label258
		{
			get { return _Label258; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label258 = value; }
		}
		internal virtual System.Windows.Forms.Label Label259
		{
			get { return _Label259; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label259 = value; }
		}
		internal virtual System.Windows.Forms.Label Label260
		{
			get { return _Label260; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label260 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
		{
			get { return _cboYNOutsideIndia; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboYNOutsideIndia = value; }
		}
		internal virtual System.Windows.Forms.Label Label261
		{
			get { return _Label261; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label261 = value; }
		}
		internal virtual System.Windows.Forms.Panel pnlSTCG4
		{
			get { return _pnlSTCG4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _pnlSTCG4 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
		{
			get { return _sprSTCG4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSTCG4_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler handler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
				MouseEventHandler handler2 = new MouseEventHandler(sprSTCG4_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler handler3 = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG4_Change);
				if (_sprSTCG4 != null)
				{
					_sprSTCG4.Advance -= handler;
					_sprSTCG4.ComboCloseUp -= handler1;
					_sprSTCG4.MouseDown -= handler2;
					_sprSTCG4.Change -= handler3;
				}

				_sprSTCG4 = value;
				if (_sprSTCG4 != null)
				{
					_sprSTCG4.Advance += handler;
					_sprSTCG4.ComboCloseUp += handler1;
					_sprSTCG4.MouseDown += handler2;
					_sprSTCG4.Change += handler3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
		{
			get { return _sprDeduct9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduct9_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler handler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduct9_ComboCloseUp);
				MouseEventHandler handler2 = new MouseEventHandler(sprDeduct9_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler handler3 = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduct9_Change);
				if (_sprDeduct9 != null)
				{
					_sprDeduct9.Advance -= handler;
					_sprDeduct9.ComboCloseUp -= handler1;
					_sprDeduct9.MouseDown -= handler2;
					_sprDeduct9.Change -= handler3;
				}

				_sprDeduct9 = value;
				if (_sprDeduct9 != null)
				{
					_sprDeduct9.Advance += handler;
					_sprDeduct9.ComboCloseUp += handler1;
					_sprDeduct9.MouseDown += handler2;
					_sprDeduct9.Change += handler3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
		{
			get { return _sprSTCG4_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprSTCG4_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Button btnSTCG4
		{
			get { return _btnSTCG4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(btnSTCG4_Click);
				if (_btnSTCG4 != null)
				{
					_btnSTCG4.Click -= handler;
				}

				_btnSTCG4 = value;
				if (_btnSTCG4 != null)
				{
					_btnSTCG4.Click += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Panel pnlLTCG9
		{
			get { return _pnlLTCG9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _pnlLTCG9 = value; }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
		{
			get { return _sprDeduct9_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprDeduct9_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Button btnLTCG9
		{
			get { return _btnLTCG9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(btnLTCG9_Click);
				if (_btnLTCG9 != null)
				{
					_btnLTCG9.Click -= handler;
				}

				_btnLTCG9 = value;
				if (_btnLTCG9 != null)
				{
					_btnLTCG9.Click += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOS2
		{
			get { return _sprOS2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS2_Advance);
				FarPoint.Win.Spread.ChangeEventHandler handler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprOS2_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler handler2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS2_ComboCloseUp);
				EventHandler handler3 = new EventHandler(sprOS2_Enter);
				EventHandler handler4 = new EventHandler(sprOS2_Leave);
				MouseEventHandler handler5 = new MouseEventHandler(sprOS2_MouseDown);
				if (_sprOS2 != null)
				{
					_sprOS2.Advance -= handler;
					_sprOS2.Change -= handler1;
					_sprOS2.ComboCloseUp -= handler2;
					_sprOS2.Enter -= handler3;
					_sprOS2.Leave -= handler4;
					_sprOS2.MouseDown -= handler5;
				}

				_sprOS2 = value;
				if (_sprOS2 != null)
				{
					_sprOS2.Advance += handler;
					_sprOS2.Change += handler1;
					_sprOS2.ComboCloseUp += handler2;
					_sprOS2.Enter += handler3;
					_sprOS2.Leave += handler4;
					_sprOS2.MouseDown += handler5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get { return _sprOS2_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOS2_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDTAA
		{
			get { return _txtDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
				System.EventHandler handler1 = new System.EventHandler(txtWinningFromLotteries_TextChanged);
				if (_txtDTAA != null)
				{
					_txtDTAA.TextChanged -= handler;
					_txtDTAA.TextChanged -= handler1;
				}

				_txtDTAA = value;
				if (_txtDTAA != null)
				{
					_txtDTAA.TextChanged += handler;
					_txtDTAA.TextChanged += handler1;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
		{
			get { return _txtNetAgriIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtNetAgriIncome_TextChanged);
				if (_txtNetAgriIncome != null)
				{
					_txtNetAgriIncome.TextChanged -= handler;
				}

				_txtNetAgriIncome = value;
				if (_txtNetAgriIncome != null)
				{
					_txtNetAgriIncome.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label111
		{
			get { return _Label111; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label111 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
		{
			get { return _txtUnabsorbedAgriIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtNetAgriIncome_TextChanged);
				if (_txtUnabsorbedAgriIncome != null)
				{
					_txtUnabsorbedAgriIncome.TextChanged -= handler;
				}

				_txtUnabsorbedAgriIncome = value;
				if (_txtUnabsorbedAgriIncome != null)
				{
					_txtUnabsorbedAgriIncome.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label189
		{
			get { return _Label189; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label189 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
		{
			get { return _txtExpenditureIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = new System.EventHandler(txtNetAgriIncome_TextChanged);
				if (_txtExpenditureIncome != null)
				{
					_txtExpenditureIncome.TextChanged -= handler;
				}

				_txtExpenditureIncome = value;
				if (_txtExpenditureIncome != null)
				{
					_txtExpenditureIncome.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label201
		{
			get { return _Label201; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label201 = value; }
		}
	}
}

using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3_26
	{

		internal virtual System.Windows.Forms.Label Label522
		{
			get
			{
				return _Label522;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label522 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot80EE
		{
			get
			{
				return _txtTot80EE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EE = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label523
		{
			get
			{
				return _Label523;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label523 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot80E
		{
			get
			{
				return _txtTot80E;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80E = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label524
		{
			get
			{
				return _Label524;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label524 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label525
		{
			get
			{
				return _Label525;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label525 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
		{
			get
			{
				return _sprInt80EE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprInt80EE_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EE_MouseDown;
				ChangeEventHandler changeEventHandler = sprInt80EE_Change;
				if (_sprInt80EE != null)
				{
					_sprInt80EE.Advance -= eventHandler;
					_sprInt80EE.MouseDown -= mouseEventHandler;
					_sprInt80EE.Change -= changeEventHandler;
				}
				_sprInt80EE = value;
				if (_sprInt80EE != null)
				{
					_sprInt80EE.Advance += eventHandler;
					_sprInt80EE.MouseDown += mouseEventHandler;
					_sprInt80EE.Change += changeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
		{
			get
			{
				return _sprInt80EE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EE_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
		{
			get
			{
				return _sprInt80E;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprInt80E_Advance;
				MouseEventHandler mouseEventHandler = sprInt80E_MouseDown;
				ChangeEventHandler changeEventHandler = sprInt80E_Change;
				if (_sprInt80E != null)
				{
					_sprInt80E.Advance -= eventHandler;
					_sprInt80E.MouseDown -= mouseEventHandler;
					_sprInt80E.Change -= changeEventHandler;
				}
				_sprInt80E = value;
				if (_sprInt80E != null)
				{
					_sprInt80E.Advance += eventHandler;
					_sprInt80E.MouseDown += mouseEventHandler;
					_sprInt80E.Change += changeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
		{
			get
			{
				return _sprInt80E_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80E_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label526
		{
			get
			{
				return _Label526;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label526 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot80EEB
		{
			get
			{
				return _txtTot80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEB = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label527
		{
			get
			{
				return _Label527;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label527 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label528
		{
			get
			{
				return _Label528;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label528 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
		{
			get
			{
				return _sprInt80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprInt80EEA_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEA_MouseDown;
				ChangeEventHandler changeEventHandler = sprInt80EEA_Change;
				if (_sprInt80EEA != null)
				{
					_sprInt80EEA.Advance -= eventHandler;
					_sprInt80EEA.MouseDown -= mouseEventHandler;
					_sprInt80EEA.Change -= changeEventHandler;
				}
				_sprInt80EEA = value;
				if (_sprInt80EEA != null)
				{
					_sprInt80EEA.Advance += eventHandler;
					_sprInt80EEA.MouseDown += mouseEventHandler;
					_sprInt80EEA.Change += changeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
		{
			get
			{
				return _sprInt80EEA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEA_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80EEAStampValue
		{
			get
			{
				return _txt80EEAStampValue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80EEAStampValue = value;
			}
		}

		internal virtual System.Windows.Forms.Label lbl80EEA
		{
			get
			{
				return _lbl80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lbl80EEA = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label529
		{
			get
			{
				return _Label529;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label529 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot80EEA
		{
			get
			{
				return _txtTot80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEA = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
		{
			get
			{
				return _sprInt80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprInt80EEB_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEB_MouseDown;
				ChangeEventHandler changeEventHandler = sprInt80EEB_Change;
				if (_sprInt80EEB != null)
				{
					_sprInt80EEB.Advance -= eventHandler;
					_sprInt80EEB.MouseDown -= mouseEventHandler;
					_sprInt80EEB.Change -= changeEventHandler;
				}
				_sprInt80EEB = value;
				if (_sprInt80EEB != null)
				{
					_sprInt80EEB.Advance += eventHandler;
					_sprInt80EEB.MouseDown += mouseEventHandler;
					_sprInt80EEB.Change += changeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
		{
			get
			{
				return _sprInt80EEB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEB_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot80C
		{
			get
			{
				return _txtTot80C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80C = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label530
		{
			get
			{
				return _Label530;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label530 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
		{
			get
			{
				return _spr80CDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = spr80CDetails_Advance;
				ChangeEventHandler changeEventHandler = spr80CDetails_Change;
				MouseEventHandler mouseEventHandler = spr80CDetails_MouseDown;
				if (_spr80CDetails != null)
				{
					_spr80CDetails.Advance -= eventHandler;
					_spr80CDetails.Change -= changeEventHandler;
					_spr80CDetails.MouseDown -= mouseEventHandler;
				}
				_spr80CDetails = value;
				if (_spr80CDetails != null)
				{
					_spr80CDetails.Advance += eventHandler;
					_spr80CDetails.Change += changeEventHandler;
					_spr80CDetails.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
		{
			get
			{
				return _spr80CDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80CDetails_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label531
		{
			get
			{
				return _Label531;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label531 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
		{
			get
			{
				return _txtTotalLTCGImmblPrprty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalLTCGImmblPrprty = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalHRA
		{
			get
			{
				return _txtTotalHRA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalHRA = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox ChkMaxMin
		{
			get
			{
				return _ChkMaxMin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = ChkMaxMin_CheckedChanged;
				if (_ChkMaxMin != null)
				{
					_ChkMaxMin.CheckedChanged -= eventHandler;
				}
				_ChkMaxMin = value;
				if (_ChkMaxMin != null)
				{
					_ChkMaxMin.CheckedChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.LinkLabel LinkRefBFLA
		{
			get
			{
				return _LinkRefBFLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler eventHandler = LinkRefBFLA_LinkClicked;
				if (_LinkRefBFLA != null)
				{
					_LinkRefBFLA.LinkClicked -= eventHandler;
				}
				_LinkRefBFLA = value;
				if (_LinkRefBFLA != null)
				{
					_LinkRefBFLA.LinkClicked += eventHandler;
				}
			}
		}


		internal virtual System.Windows.Forms.PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = piclocknewregime_Click;
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click -= eventHandler;
				}
				_piclocknewregime = value;
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.LinkLabel LinkLabel1
		{
			get
			{
				return _LinkLabel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler eventHandler = LinkLabel1_LinkClicked;
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked -= eventHandler;
				}
				_LinkLabel1 = value;
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnRecal87A
		{
			get
			{
				return _btnRecal87A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btnRecal87A_Click;
				if (_btnRecal87A != null)
				{
					_btnRecal87A.Click -= eventHandler;
				}
				_btnRecal87A = value;
				if (_btnRecal87A != null)
				{
					_btnRecal87A.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.CheckBox ChkManual
		{
			get
			{
				return _ChkManual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ChkManual = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label534
		{
			get
			{
				return _Label534;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label534 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSecAddress2
		{
			get
			{
				return _txtSecAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress2 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label535
		{
			get
			{
				return _Label535;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label535 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboState1
		{
			get
			{
				return _cboState1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboState1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSecAddress4
		{
			get
			{
				return _txtSecAddress4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress4 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPIN1
		{
			get
			{
				return _txtPIN1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPIN1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCity1
		{
			get
			{
				return _txtCity1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCity1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSecAddress3
		{
			get
			{
				return _txtSecAddress3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSecAddress1
		{
			get
			{
				return _txtSecAddress1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label536
		{
			get
			{
				return _Label536;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label537
		{
			get
			{
				return _Label537;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label538
		{
			get
			{
				return _Label538;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label539
		{
			get
			{
				return _Label539;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label539 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label540
		{
			get
			{
				return _Label540;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label540 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label541
		{
			get
			{
				return _Label541;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label541 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label542
		{
			get
			{
				return _Label542;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label542 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label543
		{
			get
			{
				return _Label543;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label543 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label498
		{
			get
			{
				return _Label498;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label498 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRepContNo
		{
			get
			{
				return _txtRepContNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRepContNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label497
		{
			get
			{
				return _Label497;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label497 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRepEmail
		{
			get
			{
				return _txtRepEmail;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRepEmail = value;
			}
		}

		internal virtual System.Windows.Forms.Panel PnlTaxRegime
		{
			get
			{
				return _PnlTaxRegime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PnlTaxRegime = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIsBusinessIncome
		{
			get
			{
				return _cboIsBusinessIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIsBusinessIncome = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label496
		{
			get
			{
				return _Label496;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label496 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboAY2
		{
			get
			{
				return _cboAY2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAY2 = value;
			}
		}

	}
	
}

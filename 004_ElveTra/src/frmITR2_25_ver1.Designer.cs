using System;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{

		internal virtual System.Windows.Forms.Label Label319
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label319;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label319 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTISI
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprOSPTISI;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprOSPTISI_Change = sprOSPTISI_Change;
				FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprOSPTISI_Advance = sprOSPTISI_Advance;
				EventHandler withEventsField_sprOSPTISI_Enter = sprOSPTISI_Enter;
				EventHandler withEventsField_sprOSPTISI_Leave = sprOSPTISI_Leave;
				System.Windows.Forms.MouseEventHandler withEventsField_sprOSPTISI_MouseDown = sprOSPTISI_MouseDown;
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change -= withEventsField_sprOSPTISI_Change;
					_sprOSPTISI.Advance -= withEventsField_sprOSPTISI_Advance;
					_sprOSPTISI.Enter -= withEventsField_sprOSPTISI_Enter;
					_sprOSPTISI.Leave -= withEventsField_sprOSPTISI_Leave;
					_sprOSPTISI.MouseDown -= withEventsField_sprOSPTISI_MouseDown;
				}

				_sprOSPTISI = value;
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change += withEventsField_sprOSPTISI_Change;
					_sprOSPTISI.Advance += withEventsField_sprOSPTISI_Advance;
					_sprOSPTISI.Enter += withEventsField_sprOSPTISI_Enter;
					_sprOSPTISI.Leave += withEventsField_sprOSPTISI_Leave;
					_sprOSPTISI.MouseDown += withEventsField_sprOSPTISI_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSPTISI_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprOSPTISI_Sheet1;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTISI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtWinningonlinegame
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtWinningonlinegame;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtWinningonlinegame_TextChanged = txtWinningFromLotteries_TextChanged;
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged -= withEventsField_txtWinningonlinegame_TextChanged;
				}

				_txtWinningonlinegame = value;
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged += withEventsField_txtWinningonlinegame_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label472
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label472;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label472 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txt80GGCOther;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txt80GGCCash;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txt80GGCeligibleamt;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txt80GGCTotal;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCTotal = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label473
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label473;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label473 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80GGC;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler withEventsField_spr80GGC_Advance = spr80GGC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler withEventsField_spr80GGC_Change = spr80GGC_Change;
				System.Windows.Forms.MouseEventHandler withEventsField_spr80GGC_MouseDown = spr80GGC_MouseDown;
				EventHandler withEventsField_spr80GGC_Leave = spr80GGC_Leave;
				EventHandler withEventsField_spr80GGC_Enter = spr80GGC_Enter;
				if (_spr80GGC != null)
				{
					_spr80GGC.Advance -= withEventsField_spr80GGC_Advance;
					_spr80GGC.Change -= withEventsField_spr80GGC_Change;
					_spr80GGC.MouseDown -= withEventsField_spr80GGC_MouseDown;
					_spr80GGC.Leave -= withEventsField_spr80GGC_Leave;
					_spr80GGC.Enter -= withEventsField_spr80GGC_Enter;
				}

				_spr80GGC = value;
				if (_spr80GGC != null)
				{
					_spr80GGC.Advance += withEventsField_spr80GGC_Advance;
					_spr80GGC.Change += withEventsField_spr80GGC_Change;
					_spr80GGC.MouseDown += withEventsField_spr80GGC_MouseDown;
					_spr80GGC.Leave += withEventsField_spr80GGC_Leave;
					_spr80GGC.Enter += withEventsField_spr80GGC_Enter;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80GGC_Sheet1;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label474
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label474;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label474 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DD
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DD;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler withEventsField_spr80DD_Advance = spr80DD_Advance;
				System.Windows.Forms.MouseEventHandler withEventsField_spr80DD_MouseDown = spr80DD_MouseDown;
				if (_spr80DD != null)
				{
					_spr80DD.Advance -= withEventsField_spr80DD_Advance;
					_spr80DD.MouseDown -= withEventsField_spr80DD_MouseDown;
				}

				_spr80DD = value;
				if (_spr80DD != null)
				{
					_spr80DD.Advance += withEventsField_spr80DD_Advance;
					_spr80DD.MouseDown += withEventsField_spr80DD_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DD_Sheet1;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80DD_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox3
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TextBox3;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TextBox3 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label64
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label64;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label64 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDPIITRegNo
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtDPIITRegNo;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtDPIITRegNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label475
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label475;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label475 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPanofStartUp
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPanofStartUp;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtPanofStartUp = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label476
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label476;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label476 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRDueDate
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboITRDueDate;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboITRDueDate = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label477
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label477;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label477 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label480
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label480;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label480 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80U
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80U;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler withEventsField_spr80U_Advance = spr80U_Advance;
				EventHandler withEventsField_spr80U_Leave = spr80U_Leave;
				EventHandler withEventsField_spr80U_Enter = spr80U_Enter;
				System.Windows.Forms.MouseEventHandler withEventsField_spr80U_MouseDown = spr80U_MouseDown;
				if (_spr80U != null)
				{
					_spr80U.Advance -= withEventsField_spr80U_Advance;
					_spr80U.Leave -= withEventsField_spr80U_Leave;
					_spr80U.Enter -= withEventsField_spr80U_Enter;
					_spr80U.MouseDown -= withEventsField_spr80U_MouseDown;
				}

				_spr80U = value;
				if (_spr80U != null)
				{
					_spr80U.Advance += withEventsField_spr80U_Advance;
					_spr80U.Leave += withEventsField_spr80U_Leave;
					_spr80U.Enter += withEventsField_spr80U_Enter;
					_spr80U.MouseDown += withEventsField_spr80U_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80U_Sheet1;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80U_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkprintdate
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _chkprintdate;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkprintdate = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox ChkuploadITR
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _ChkuploadITR;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ChkuploadITR = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _chkEditGCSetoff;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkEditGCSetoff = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkPDF
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _chkPDF;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115AD
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot115AD;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115AD = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label479
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label479;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label479 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115ADAft23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot115ADAft23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115ADAft23July = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115ADBef23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot115ADBef23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115ADBef23July = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label478
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label478;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label478 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label2;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112A
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot112A;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112A = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label332
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label332;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label332 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112AAft23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot112AAft23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112AAft23July = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112ABef23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot112ABef23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112ABef23July = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label481
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label481;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label481 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label482
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label482;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label482 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox9
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TextBox9;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TextBox9 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label306
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label306;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label483
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label483;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label483 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTCG20Per
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSTCG20Per;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtSTCG20Per_TextChanged = txtSTCG15Per_TextChanged;
				if (_txtSTCG20Per != null)
				{
					_txtSTCG20Per.TextChanged -= withEventsField_txtSTCG20Per_TextChanged;
				}

				_txtSTCG20Per = value;
				if (_txtSTCG20Per != null)
				{
					_txtSTCG20Per.TextChanged += withEventsField_txtSTCG20Per_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label484
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label484;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label484 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLTCG125Per
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtLTCG125Per;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtLTCG125Per_TextChanged = txtLTCGwithIndex_TextChanged;
				if (_txtLTCG125Per != null)
				{
					_txtLTCG125Per.TextChanged -= withEventsField_txtLTCG125Per_TextChanged;
				}

				_txtLTCG125Per = value;
				if (_txtLTCG125Per != null)
				{
					_txtLTCG125Per.TextChanged += withEventsField_txtLTCG125Per_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalExcessTax
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalExcessTax;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalExcessTax = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalAfter23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalAfter23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtTotalAfter23July_TextChanged = txtTotalBefore23July_TextChanged;
				if (_txtTotalAfter23July != null)
				{
					_txtTotalAfter23July.TextChanged -= withEventsField_txtTotalAfter23July_TextChanged;
				}

				_txtTotalAfter23July = value;
				if (_txtTotalAfter23July != null)
				{
					_txtTotalAfter23July.TextChanged += withEventsField_txtTotalAfter23July_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalBefore23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalBefore23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtTotalBefore23July_TextChanged = txtTotalBefore23July_TextChanged;
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged -= withEventsField_txtTotalBefore23July_TextChanged;
				}

				_txtTotalBefore23July = value;
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged += withEventsField_txtTotalBefore23July_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label507
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label507;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label507 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label506
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label506;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label506 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label505
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label505;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label505 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label485
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label485;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label485 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label486
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label486;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label486 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividend22f
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtDividend22f;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtDividend22f_TextChanged = txtDividend22e_TextChanged;
				if (_txtDividend22f != null)
				{
					_txtDividend22f.TextChanged -= withEventsField_txtDividend22f_TextChanged;
				}

				_txtDividend22f = value;
				if (_txtDividend22f != null)
				{
					_txtDividend22f.TextChanged += withEventsField_txtDividend22f_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label487
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label487;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label487 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label488
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label488;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label488 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txttotHPInt
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txttotHPInt;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txttotHPInt = value;
			}
		}
	}
}

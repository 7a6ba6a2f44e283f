using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{
		internal virtual TextBox txt80DDBAllowable
		{
			get
			{
				return _txt80DDBAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80DDBAllowable = _txt80DDBAllowable;
				if (txt80DDBAllowable != null)
				{
					txt80DDBAllowable.TextChanged -= value2;
				}
				_txt80DDBAllowable = value;
				txt80DDBAllowable = _txt80DDBAllowable;
				if (txt80DDBAllowable != null)
				{
					txt80DDBAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80DDBAmt
		{
			get
			{
				return _txt80DDBAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80DDBAmt = _txt80DDBAmt;
				if (txt80DDBAmt != null)
				{
					txt80DDBAmt.TextChanged -= value2;
				}
				_txt80DDBAmt = value;
				txt80DDBAmt = _txt80DDBAmt;
				if (txt80DDBAmt != null)
				{
					txt80DDBAmt.TextChanged += value2;
				}
			}
		}

		internal virtual ComboBox cbo80DDBType
		{
			get
			{
				return _cbo80DDBType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80DDBType = value;
			}
		}

		internal virtual Label Label338
		{
			get
			{
				return _Label338;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label338 = value;
			}
		}

		internal virtual TextBox txt80EEAllowable
		{
			get
			{
				return _txt80EEAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80EEAllowable = _txt80EEAllowable;
				if (txt80EEAllowable != null)
				{
					txt80EEAllowable.TextChanged -= value2;
				}
				_txt80EEAllowable = value;
				txt80EEAllowable = _txt80EEAllowable;
				if (txt80EEAllowable != null)
				{
					txt80EEAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80EEAmt
		{
			get
			{
				return _txt80EEAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80EEAmt = _txt80EEAmt;
				if (txt80EEAmt != null)
				{
					txt80EEAmt.TextChanged -= value2;
				}
				_txt80EEAmt = value;
				txt80EEAmt = _txt80EEAmt;
				if (txt80EEAmt != null)
				{
					txt80EEAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label340
		{
			get
			{
				return _Label340;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label340 = value;
			}
		}

		internal virtual TextBox txt80GGAllowable
		{
			get
			{
				return _txt80GGAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80GGAllowable = _txt80GGAllowable;
				if (txt80GGAllowable != null)
				{
					txt80GGAllowable.TextChanged -= value2;
				}
				_txt80GGAllowable = value;
				txt80GGAllowable = _txt80GGAllowable;
				if (txt80GGAllowable != null)
				{
					txt80GGAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80GGAmt
		{
			get
			{
				return _txt80GGAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80GGAmt = _txt80GGAmt;
				if (txt80GGAmt != null)
				{
					txt80GGAmt.TextChanged -= value2;
				}
				_txt80GGAmt = value;
				txt80GGAmt = _txt80GGAmt;
				if (txt80GGAmt != null)
				{
					txt80GGAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label342
		{
			get
			{
				return _Label342;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label342 = value;
			}
		}

		internal virtual TextBox txt80GAllowable
		{
			get
			{
				return _txt80GAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80GAllowable = _txt80GAllowable;
				if (txt80GAllowable != null)
				{
					txt80GAllowable.TextChanged -= value2;
				}
				_txt80GAllowable = value;
				txt80GAllowable = _txt80GAllowable;
				if (txt80GAllowable != null)
				{
					txt80GAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80GAmt
		{
			get
			{
				return _txt80GAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80GAmt = _txt80GAmt;
				if (txt80GAmt != null)
				{
					txt80GAmt.TextChanged -= value2;
				}
				_txt80GAmt = value;
				txt80GAmt = _txt80GAmt;
				if (txt80GAmt != null)
				{
					txt80GAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label341
		{
			get
			{
				return _Label341;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label341 = value;
			}
		}

		internal virtual TextBox txt80GGCAllowable
		{
			get
			{
				return _txt80GGCAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80GGCAllowable = _txt80GGCAllowable;
				if (txt80GGCAllowable != null)
				{
					txt80GGCAllowable.TextChanged -= value2;
				}
				_txt80GGCAllowable = value;
				txt80GGCAllowable = _txt80GGCAllowable;
				if (txt80GGCAllowable != null)
				{
					txt80GGCAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80GGCAmt
		{
			get
			{
				return _txt80GGCAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80GGCAmt = _txt80GGCAmt;
				if (txt80GGCAmt != null)
				{
					txt80GGCAmt.TextChanged -= value2;
				}
				_txt80GGCAmt = value;
				txt80GGCAmt = _txt80GGCAmt;
				if (txt80GGCAmt != null)
				{
					txt80GGCAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label344
		{
			get
			{
				return _Label344;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label344 = value;
			}
		}

		internal virtual TextBox txt80GGAAllowable
		{
			get
			{
				return _txt80GGAAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80GGAAllowable = _txt80GGAAllowable;
				if (txt80GGAAllowable != null)
				{
					txt80GGAAllowable.TextChanged -= value2;
				}
				_txt80GGAAllowable = value;
				txt80GGAAllowable = _txt80GGAAllowable;
				if (txt80GGAAllowable != null)
				{
					txt80GGAAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80GGAAmt
		{
			get
			{
				return _txt80GGAAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80GGAAmt = _txt80GGAAmt;
				if (txt80GGAAmt != null)
				{
					txt80GGAAmt.TextChanged -= value2;
				}
				_txt80GGAAmt = value;
				txt80GGAAmt = _txt80GGAAmt;
				if (txt80GGAAmt != null)
				{
					txt80GGAAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label343
		{
			get
			{
				return _Label343;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label343 = value;
			}
		}

		internal virtual Label Label347
		{
			get
			{
				return _Label347;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label347 = value;
			}
		}

		internal virtual TextBox txt80QQBAllowable
		{
			get
			{
				return _txt80QQBAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80QQBAllowable = _txt80QQBAllowable;
				if (txt80QQBAllowable != null)
				{
					txt80QQBAllowable.TextChanged -= value2;
				}
				_txt80QQBAllowable = value;
				txt80QQBAllowable = _txt80QQBAllowable;
				if (txt80QQBAllowable != null)
				{
					txt80QQBAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80QQBAmt
		{
			get
			{
				return _txt80QQBAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80QQBAmt = _txt80QQBAmt;
				if (txt80QQBAmt != null)
				{
					txt80QQBAmt.TextChanged -= value2;
				}
				_txt80QQBAmt = value;
				txt80QQBAmt = _txt80QQBAmt;
				if (txt80QQBAmt != null)
				{
					txt80QQBAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label346
		{
			get
			{
				return _Label346;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label346 = value;
			}
		}

		internal virtual Label Label345
		{
			get
			{
				return _Label345;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label345 = value;
			}
		}

		internal virtual TextBox txt80RRBAllowable
		{
			get
			{
				return _txt80RRBAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80RRBAllowable = _txt80RRBAllowable;
				if (txt80RRBAllowable != null)
				{
					txt80RRBAllowable.TextChanged -= value2;
				}
				_txt80RRBAllowable = value;
				txt80RRBAllowable = _txt80RRBAllowable;
				if (txt80RRBAllowable != null)
				{
					txt80RRBAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80RRBAmt
		{
			get
			{
				return _txt80RRBAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80RRBAmt = _txt80RRBAmt;
				if (txt80RRBAmt != null)
				{
					txt80RRBAmt.TextChanged -= value2;
				}
				_txt80RRBAmt = value;
				txt80RRBAmt = _txt80RRBAmt;
				if (txt80RRBAmt != null)
				{
					txt80RRBAmt.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80UAllowable
		{
			get
			{
				return _txt80UAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80UAllowable = _txt80UAllowable;
				if (txt80UAllowable != null)
				{
					txt80UAllowable.TextChanged -= value2;
				}
				_txt80UAllowable = value;
				txt80UAllowable = _txt80UAllowable;
				if (txt80UAllowable != null)
				{
					txt80UAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80UAmt
		{
			get
			{
				return _txt80UAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80UAmt = _txt80UAmt;
				if (txt80UAmt != null)
				{
					txt80UAmt.TextChanged -= value2;
				}
				_txt80UAmt = value;
				txt80UAmt = _txt80UAmt;
				if (txt80UAmt != null)
				{
					txt80UAmt.TextChanged += value2;
				}
			}
		}

		internal virtual ComboBox cbo80UType
		{
			get
			{
				return _cbo80UType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80UType = value;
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

		internal virtual TextBox txt80TTAAllowable
		{
			get
			{
				return _txt80TTAAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80TTAAllowable = _txt80TTAAllowable;
				if (txt80TTAAllowable != null)
				{
					txt80TTAAllowable.TextChanged -= value2;
				}
				_txt80TTAAllowable = value;
				txt80TTAAllowable = _txt80TTAAllowable;
				if (txt80TTAAllowable != null)
				{
					txt80TTAAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80TTAAmt
		{
			get
			{
				return _txt80TTAAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80TTAAmt = _txt80TTAAmt;
				if (txt80TTAAmt != null)
				{
					txt80TTAAmt.TextChanged -= value2;
				}
				_txt80TTAAmt = value;
				txt80TTAAmt = _txt80TTAAmt;
				if (txt80TTAAmt != null)
				{
					txt80TTAAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label348
		{
			get
			{
				return _Label348;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label348 = value;
			}
		}

		internal virtual Label Label180
		{
			get
			{
				return _Label180;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label180 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
		{
			get
			{
				return _sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOtherExemptDetails_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprOtherExemptDetails_Change;
				MouseEventHandler value4 = sprOtherExemptDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread sprOtherExemptDetails = _sprOtherExemptDetails;
				if (sprOtherExemptDetails != null)
				{
					sprOtherExemptDetails.Advance -= value2;
					sprOtherExemptDetails.Change -= value3;
					sprOtherExemptDetails.MouseDown -= value4;
				}
				_sprOtherExemptDetails = value;
				sprOtherExemptDetails = _sprOtherExemptDetails;
				if (sprOtherExemptDetails != null)
				{
					sprOtherExemptDetails.Advance += value2;
					sprOtherExemptDetails.Change += value3;
					sprOtherExemptDetails.MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
		{
			get
			{
				return _sprOtherExemptDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOtherExemptDetails_Sheet1 = value;
			}
		}

		internal virtual ComboBox cboCapacity
		{
			get
			{
				return _cboCapacity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCapacity = value;
			}
		}

		internal virtual Label Label350
		{
			get
			{
				return _Label350;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label350 = value;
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

		internal virtual Label Label177
		{
			get
			{
				return _Label177;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label177 = value;
			}
		}

		internal virtual Label Label138
		{
			get
			{
				return _Label138;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}

		internal virtual TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSotherinterest = _txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged -= value2;
				}
				_txtOSotherinterest = value;
				txtOSotherinterest = _txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSTaxRefund = _txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged -= value2;
				}
				_txtOSTaxRefund = value;
				txtOSTaxRefund = _txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSTermDeposit = _txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged -= value2;
				}
				_txtOSTermDeposit = value;
				txtOSTermDeposit = _txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSbnksaving = _txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged -= value2;
				}
				_txtOSbnksaving = value;
				txtOSbnksaving = _txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSIincTot
		{
			get
			{
				return _txtSIincTot;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSITAXTotal_TextChanged;
				TextBox txtSIincTot = _txtSIincTot;
				if (txtSIincTot != null)
				{
					txtSIincTot.TextChanged -= value2;
				}
				_txtSIincTot = value;
				txtSIincTot = _txtSIincTot;
				if (txtSIincTot != null)
				{
					txtSIincTot.TextChanged += value2;
				}
			}
		}

		internal virtual Button btnSaveToComputation
		{
			get
			{
				return _btnSaveToComputation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSaveToComputation_Click;
				Button btnSaveToComputation = _btnSaveToComputation;
				if (btnSaveToComputation != null)
				{
					btnSaveToComputation.Click -= value2;
				}
				_btnSaveToComputation = value;
				btnSaveToComputation = _btnSaveToComputation;
				if (btnSaveToComputation != null)
				{
					btnSaveToComputation.Click += value2;
				}
			}
		}

		internal virtual ComboBox cboSubResident
		{
			get
			{
				return _cboSubResident;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSubResident = value;
			}
		}

		internal virtual Label Label351
		{
			get
			{
				return _Label351;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label351 = value;
			}
		}

		internal virtual Label Label352
		{
			get
			{
				return _Label352;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label352 = value;
			}
		}

		internal virtual Label Label354
		{
			get
			{
				return _Label354;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label354 = value;
			}
		}

		internal virtual TextBox txtNonResTIN
		{
			get
			{
				return _txtNonResTIN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResTIN = value;
			}
		}

		internal virtual Label Label353
		{
			get
			{
				return _Label353;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label353 = value;
			}
		}
	}
}

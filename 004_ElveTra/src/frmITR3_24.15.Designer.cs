using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR3_24 : global::System.Windows.Forms.Form
	{
		internal virtual global::System.Windows.Forms.Label Label454
		{
			get
			{
				return _Label454;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label454 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label455
		{
			get
			{
				return _Label455;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label455 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchedule80IA
		{
			get
			{
				return _txtSchedule80IA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchedule80IA = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label456
		{
			get
			{
				return _Label456;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label456 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label417
		{
			get
			{
				return _Label417;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label417 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprESOP
		{
			get
			{
				return _sprESOP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = this.sprESOP_ButtonClicked;
				ChangeEventHandler value3 = this.sprESOP_Change;
				if (this._sprESOP != null)
				{
					this._sprESOP.ButtonClicked -= value2;
					this._sprESOP.Change -= value3;
				}
				this._sprESOP = value;
				if (this._sprESOP != null)
				{
					this._sprESOP.ButtonClicked += value2;
					this._sprESOP.Change += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprESOP_Sheet1
		{
			get
			{
				return _sprESOP_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprESOP_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalTaxAttributedAmt
		{
			get
			{
				return _txtTotalTaxAttributedAmt;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxAttributedAmt = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label lblITR3
		{
			get
			{
				return _lblITR3;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblITR3 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage32
		{
			get
			{
				return _TabPage32;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage32 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label379
		{
			get
			{
				return _Label379;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label379 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCGC2_TextChanged;
				if (this._txtTotalVDACG != null)
				{
					this._txtTotalVDACG.TextChanged -= value2;
				}
				this._txtTotalVDACG = value;
				if (this._txtTotalVDACG != null)
				{
					this._txtTotalVDACG.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label155
		{
			get
			{
				return _Label155;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label155 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalVDABP
		{
			get
			{
				return _txtTotalVDABP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalVDABP = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label252
		{
			get
			{
				return _Label252;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label252 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = this.sprVDA_Advance;
				ChangeEventHandler value3 = this.sprVDA_Change;
				MouseEventHandler value4 = this.sprVDA_MouseDown;
				if (this._sprVDA != null)
				{
					this._sprVDA.Advance -= value2;
					this._sprVDA.Change -= value3;
					this._sprVDA.MouseDown -= value4;
				}
				this._sprVDA = value;
				if (this._sprVDA != null)
				{
					this._sprVDA.Advance += value2;
					this._sprVDA.Change += value3;
					this._sprVDA.MouseDown += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprVDA_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label400
		{
			get
			{
				return _Label400;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label400 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label457
		{
			get
			{
				return _Label457;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label457 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCGC3 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label458
		{
			get
			{
				return _Label458;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label458 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCGC2
		{
			get
			{
				return _txtCGC2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCGC2_TextChanged;
				EventHandler value3 = this.txtTotalCG_TextChanged;
				if (this._txtCGC2 != null)
				{
					this._txtCGC2.TextChanged -= value2;
					this._txtCGC2.TextChanged -= value3;
				}
				this._txtCGC2 = value;
				if (this._txtCGC2 != null)
				{
					this._txtCGC2.TextChanged += value2;
					this._txtCGC2.TextChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label459
		{
			get
			{
				return _Label459;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label459 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBTI4d
		{
			get
			{
				return _txtBTI4d;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtBTI4d_TextChanged;
				if (this._txtBTI4d != null)
				{
					this._txtBTI4d.TextChanged -= value2;
				}
				this._txtBTI4d = value;
				if (this._txtBTI4d != null)
				{
					this._txtBTI4d.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label461
		{
			get
			{
				return _Label461;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label461 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBTI4e
		{
			get
			{
				return _txtBTI4e;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtSalIncome_TextChanged;
				if (this._txtBTI4e != null)
				{
					this._txtBTI4e.TextChanged -= value2;
				}
				this._txtBTI4e = value;
				if (this._txtBTI4e != null)
				{
					this._txtBTI4e.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label460
		{
			get
			{
				return _Label460;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label460 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprTCS
		{
			get
			{
				return _sprTCS;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = this.sprTCS_Change;
				AdvanceEventHandler value3 = this.sprTCS_Advance;
				MouseEventHandler value4 = this.sprTCS_MouseDown;
				EventHandler value5 = this.sprTCS_Enter;
				EventHandler value6 = this.sprTCS_Leave;
				EditorNotifyEventHandler value7 = this.sprTCS_ComboCloseUp;
				if (this._sprTCS != null)
				{
					this._sprTCS.Change -= value2;
					this._sprTCS.Advance -= value3;
					this._sprTCS.MouseDown -= value4;
					this._sprTCS.Enter -= value5;
					this._sprTCS.Leave -= value6;
					this._sprTCS.ComboCloseUp -= value7;
				}
				this._sprTCS = value;
				if (this._sprTCS != null)
				{
					this._sprTCS.Change += value2;
					this._sprTCS.Advance += value3;
					this._sprTCS.MouseDown += value4;
					this._sprTCS.Enter += value5;
					this._sprTCS.Leave += value6;
					this._sprTCS.ComboCloseUp += value7;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprTCS_Sheet1
		{
			get
			{
				return _sprTCS_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTCS_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox mskDOBC
		{
			get
			{
				return _mskDOBC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDOBC = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAggrPaymentTrans
		{
			get
			{
				return _txtAggrPaymentTrans;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAggrPaymentTrans = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNumberOfUsers
		{
			get
			{
				return _txtNumberOfUsers;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNumberOfUsers = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label423
		{
			get
			{
				return _Label423;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label423 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label422
		{
			get
			{
				return _Label422;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label422 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label421
		{
			get
			{
				return _Label421;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label421 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSEP
		{
			get
			{
				return _cboSEP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboSEP = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label419
		{
			get
			{
				return _Label419;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label419 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
		{
			get
			{
				return _sprclauseiv7provisio139iType;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = this.sprclauseiv7provisio139iType_MouseDown;
				AdvanceEventHandler value3 = this.sprclauseiv7provisio139iType_Advance;
				if (this._sprclauseiv7provisio139iType != null)
				{
					this._sprclauseiv7provisio139iType.MouseDown -= value2;
					this._sprclauseiv7provisio139iType.Advance -= value3;
				}
				this._sprclauseiv7provisio139iType = value;
				if (this._sprclauseiv7provisio139iType != null)
				{
					this._sprclauseiv7provisio139iType.MouseDown += value2;
					this._sprclauseiv7provisio139iType.Advance += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
		{
			get
			{
				return _sprclauseiv7provisio139iType_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprclauseiv7provisio139iType_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboclauseiv7provisio139i
		{
			get
			{
				return _cboclauseiv7provisio139i;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboclauseiv7provisio139i = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label420
		{
			get
			{
				return _Label420;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label420 = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IEADate
		{
			get
			{
				return _mskForm10IEADate;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtForm10IEAAckNo
		{
			get
			{
				return _txtForm10IEAAckNo;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label448
		{
			get
			{
				return _Label448;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label448 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboNewTaxRegime
		{
			get
			{
				return _cboNewTaxRegime;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboNewTaxRegime = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSubResident
		{
			get
			{
				return _cboSubResident;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboSubResident = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbnonResident
		{
			get
			{
				return _grbnonResident;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbnonResident = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label352
		{
			get
			{
				return _Label352;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label352 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboNonResJuri
		{
			get
			{
				return _cboNonResJuri;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboNonResJuri = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label353
		{
			get
			{
				return _Label353;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label353 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNonResPeriod
		{
			get
			{
				return _txtNonResPeriod;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResPeriod = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNonResTIN
		{
			get
			{
				return _txtNonResTIN;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResTIN = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label354
		{
			get
			{
				return _Label354;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label354 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label29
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

		internal virtual global::System.Windows.Forms.Label Label228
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

		internal virtual global::System.Windows.Forms.TextBox txtNonResTIN2
		{
			get
			{
				return _txtNonResTIN2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResTIN2 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label203
		{
			get
			{
				return _Label203;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label203 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboRep
		{
			get
			{
				return _cboRep;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboRep = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtReprAadhar
		{
			get
			{
				return _txtReprAadhar;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtReprAadhar = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label429
		{
			get
			{
				return _Label429;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label429 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label415
		{
			get
			{
				return _Label415;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label415 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNoticeNumber
		{
			get
			{
				return _txtNoticeNumber;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNoticeNumber = value;
			}
		}
	}
}

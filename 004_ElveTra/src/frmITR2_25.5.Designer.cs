using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A
		{
			get
			{
				return _sprITR2Sch5A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2Sch5A = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1
		{
			get
			{
				return _sprITR2Sch5A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2Sch5A_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.GroupBox grbCoOwnProperty
		{
			get
			{
				return _grbCoOwnProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbCoOwnProperty = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2CoOwnerProp_Advance;
				var withBlock = _sprITR2CoOwnerProp;
				if ((withBlock != null))
				{
					withBlock.Advance -= obj;
					withBlock.MouseDown -= sprITR2CoOwnerProp_MouseDown;
				}
				_sprITR2CoOwnerProp = value;
				if ((_sprITR2CoOwnerProp != null))
				{
					_sprITR2CoOwnerProp.Advance += obj;
					_sprITR2CoOwnerProp.MouseDown += sprITR2CoOwnerProp_MouseDown;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2CoOwnerProp_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
		{
			get
			{
				return _txtTotalElgDonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalElgDonation_TextChanged;
				if ((_txtTotalElgDonation != null))
				{
					_txtTotalElgDonation.TextChanged -= obj;
				}
				_txtTotalElgDonation = value;
				if ((_txtTotalElgDonation != null))
				{
					_txtTotalElgDonation.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtIncChargableSal
		{
			get
			{
				return _txtIncChargableSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIncChargableSal = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label221
		{
			get
			{
				return _Label221;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label221 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label219
		{
			get
			{
				return _Label219;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label219 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label218
		{
			get
			{
				return _Label218;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label218 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
		{
			get
			{
				return _txtTotalTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxRefund = value;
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
		
		internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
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
		
		internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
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
		
		internal virtual System.Windows.Forms.TextBox txtSTCGAppRate
		{
			get
			{
				return _txtSTCGAppRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSTCG15Per_TextChanged;
				if ((_txtSTCGAppRate != null))
				{
					_txtSTCGAppRate.TextChanged -= obj;
				}
				_txtSTCGAppRate = value;
				if ((_txtSTCGAppRate != null))
				{
					_txtSTCGAppRate.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label222
		{
			get
			{
				return _Label222;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label222 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate
		{
			get
			{
				return _txtTaxPybleOnRebate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTaxPybleOnRebate_TextChanged;
				if ((_txtTaxPybleOnRebate != null))
				{
					_txtTaxPybleOnRebate.TextChanged -= obj;
				}
				_txtTaxPybleOnRebate = value;
				if ((_txtTaxPybleOnRebate != null))
				{
					_txtTaxPybleOnRebate.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtRebate87A
		{
			get
			{
				return _txtRebate87A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtRebate87A_TextChanged;
				if ((_txtRebate87A != null))
				{
					_txtRebate87A.TextChanged -= obj;
				}
				_txtRebate87A = value;
				if ((_txtRebate87A != null))
				{
					_txtRebate87A.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label226
		{
			get
			{
				return _Label226;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label226 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label225
		{
			get
			{
				return _Label225;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label225 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSurcharge
		{
			get
			{
				return _txtSurcharge;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSurcharge_TextChanged;
				EventHandler objSur25 = txtSurcharge25per_TextChanged;
				if ((_txtSurcharge != null))
				{
					_txtSurcharge.TextChanged -= obj;
					_txtSurcharge.TextChanged -= objSur25;
				}
				_txtSurcharge = value;
				if ((_txtSurcharge != null))
				{
					_txtSurcharge.TextChanged += obj;
					_txtSurcharge.TextChanged += objSur25;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label227
		{
			get
			{
				return _Label227;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label227 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label232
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
		
		internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
		{
			get
			{
				return _txtIncChrgAtSpecialRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtWinningFromLotteries_TextChanged;
				if ((_txtIncChrgAtSpecialRate != null))
				{
					_txtIncChrgAtSpecialRate.TextChanged -= obj;
				}
				_txtIncChrgAtSpecialRate = value;
				if ((_txtIncChrgAtSpecialRate != null))
				{
					_txtIncChrgAtSpecialRate.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
		{
			get
			{
				return _txtWinningFromLotteries;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtWinningFromLotteries_TextChanged;
				if ((_txtWinningFromLotteries != null))
				{
					_txtWinningFromLotteries.TextChanged -= obj;
				}
				_txtWinningFromLotteries = value;
				if ((_txtWinningFromLotteries != null))
				{
					_txtWinningFromLotteries.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label233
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
		
		internal virtual System.Windows.Forms.TabPage TabPage15
		{
			get
			{
				return _TabPage15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage15 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage16
		{
			get
			{
				return _TabPage16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage16 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtEmail2
		{
			get
			{
				return _txtEmail2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail2 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboCivilCode
		{
			get
			{
				return _cboCivilCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCivilCode = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label33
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
		
		internal virtual System.Windows.Forms.Label Label192
		{
			get
			{
				return _Label192;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label192 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			get
			{
				return _mskReprPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskReprPAN = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtReprAddress
		{
			get
			{
				return _txtReprAddress;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReprAddress = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label191
		{
			get
			{
				return _Label191;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label191 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtReprName
		{
			get
			{
				return _txtReprName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReprName = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label32
		{
			get
			{
				return _Label32;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label32 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label190
		{
			get
			{
				return _Label190;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label190 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label31
		{
			get
			{
				return _Label31;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label31 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboReturnCode
		{
			get
			{
				return _cboReturnCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnCode = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label30
		{
			get
			{
				return _Label30;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label30 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label29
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
		
		internal virtual System.Windows.Forms.Label Label166
		{
			get
			{
				return _Label166;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label166 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label28
		{
			get
			{
				return _Label28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label28 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label1
		{
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = Label1_Click;
				if ((_Label1 != null))
				{
					_Label1.Click -= obj;
				}
				_Label1 = value;
				if ((_Label1 != null))
				{
					_Label1.Click += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtFirstName
		{
			get
			{
				return _txtFirstName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtFirstName_MouseEnter;
				if ((_txtFirstName != null))
				{
					_txtFirstName.MouseEnter -= obj;
				}
				_txtFirstName = value;
				if ((_txtFirstName != null))
				{
					_txtFirstName.MouseEnter += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label4
		{
			get
			{
				return _Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label4 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo2 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label5
		{
			get
			{
				return _Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label5 = value;
			}
		}
		
		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDOB = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtMiddleName
		{
			get
			{
				return _txtMiddleName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtMiddleName_MouseEnter;
				if ((_txtMiddleName != null))
				{
					_txtMiddleName.MouseEnter -= obj;
				}
				_txtMiddleName = value;
				if ((_txtMiddleName != null))
				{
					_txtMiddleName.MouseEnter += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtLastName
		{
			get
			{
				return _txtLastName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtLastName_MouseEnter;
				if ((_txtLastName != null))
				{
					_txtLastName.MouseEnter -= obj;
				}
				_txtLastName = value;
				if ((_txtLastName != null))
				{
					_txtLastName.MouseEnter += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label7
		{
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboStatus {
			get
			{
				return _cboStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboStatus_SelectedIndexChanged;
				if (this._cboStatus != null)
				{
					this._cboStatus.SelectedIndexChanged -= obj;
				}
				this._cboStatus = value;
				if (this._cboStatus != null)
				{
					this._cboStatus.SelectedIndexChanged += obj;
				}
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboResStatus {
			get
			{
				return _cboResStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboResStatus_SelectedIndexChanged;
				if (this._cboResStatus != null)
				{
					this._cboResStatus.SelectedIndexChanged -= obj;
				}
				this._cboResStatus = value;
				if (this._cboResStatus != null)
				{
					this._cboResStatus.SelectedIndexChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label8
		{
			get
			{
				return _Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label27
		{
			get
			{
				return _Label27;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label27 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPAN = value;
			}
		}
		
		internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
		{
			get
			{
				return _mskRetDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskRetDate = value;
			}
		}
	}
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		internal virtual FpSpread sprSchITR2FA4
		{
			get
			{
				return this._sprSchITR2FA4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSchITR2FA4_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprSchITR2FA4_ComboCloseUp);
				EventHandler value4 = new EventHandler(this.sprSchITR2FA4_Leave);
				EventHandler value5 = new EventHandler(this.sprSchITR2FA4_Enter);
				MouseEventHandler value6 = new MouseEventHandler(this.sprSchITR2FA4_MouseDown);
				FpSpread fpSpread = this._sprSchITR2FA4;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.Leave -= value4;
					fpSpread.Enter -= value5;
					fpSpread.MouseDown -= value6;
				}
				this._sprSchITR2FA4 = value;
				fpSpread = this._sprSchITR2FA4;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.Leave += value4;
					fpSpread.Enter += value5;
					fpSpread.MouseDown += value6;
				}
			}
		}

		internal virtual SheetView sprSchITR2FA4_Sheet1
		{
			get
			{
				return this._sprSchITR2FA4_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchITR2FA4_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSchITR2FA3
		{
			get
			{
				return this._sprSchITR2FA3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSchITR2FA3_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprSchITR2FA3_ComboCloseUp);
				EventHandler value4 = new EventHandler(this.sprSchITR2FA3_Leave);
				EventHandler value5 = new EventHandler(this.sprSchITR2FA3_Enter);
				MouseEventHandler value6 = new MouseEventHandler(this.sprSchITR2FA3_MouseDown);
				FpSpread fpSpread = this._sprSchITR2FA3;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.Leave -= value4;
					fpSpread.Enter -= value5;
					fpSpread.MouseDown -= value6;
				}
				this._sprSchITR2FA3 = value;
				fpSpread = this._sprSchITR2FA3;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.Leave += value4;
					fpSpread.Enter += value5;
					fpSpread.MouseDown += value6;
				}
			}
		}

		internal virtual SheetView sprSchITR2FA3_Sheet1
		{
			get
			{
				return this._sprSchITR2FA3_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchITR2FA3_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSchITR2FA2
		{
			get
			{
				return this._sprSchITR2FA2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSchITR2FA2_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprSchITR2FA2_ComboCloseUp);
				EventHandler value4 = new EventHandler(this.sprSchITR2FA2_Leave);
				EventHandler value5 = new EventHandler(this.sprSchITR2FA2_Enter);
				MouseEventHandler value6 = new MouseEventHandler(this.sprSchITR2FA2_MouseDown);
				FpSpread fpSpread = this._sprSchITR2FA2;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.Leave -= value4;
					fpSpread.Enter -= value5;
					fpSpread.MouseDown -= value6;
				}
				this._sprSchITR2FA2 = value;
				fpSpread = this._sprSchITR2FA2;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.Leave += value4;
					fpSpread.Enter += value5;
					fpSpread.MouseDown += value6;
				}
			}
		}

		internal virtual SheetView sprSchITR2FA2_Sheet1
		{
			get
			{
				return this._sprSchITR2FA2_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchITR2FA2_Sheet1 = value;
			}
		}

		internal virtual Label Label415
		{
			get
			{
				return this._Label415;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label415 = value;
			}
		}

		internal virtual Label Label416
		{
			get
			{
				return this._Label416;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label416 = value;
			}
		}

		internal virtual Label Label417
		{
			get
			{
				return this._Label417;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label417 = value;
			}
		}

		internal virtual ComboBox cboBusinessTrustFlag
		{
			get
			{
				return this._cboBusinessTrustFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboBusinessTrustFlag = value;
			}
		}

		internal virtual Label Label418
		{
			get
			{
				return this._Label418;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label418 = value;
			}
		}

		internal virtual ComboBox cboNRIPE
		{
			get
			{
				return this._cboNRIPE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboNRIPE = value;
			}
		}

		internal virtual ComboBox cboForeignExchangeFlag
		{
			get
			{
				return this._cboForeignExchangeFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboForeignExchangeFlag = value;
			}
		}

		internal virtual ComboBox cboAsseseeRepFlg
		{
			get
			{
				return this._cboAsseseeRepFlg;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.cboAsseseeRepFlg_SelectedIndexChanged);
				ComboBox cboAsseseeRepFlg = this._cboAsseseeRepFlg;
				if (cboAsseseeRepFlg != null)
				{
					cboAsseseeRepFlg.SelectedIndexChanged -= value2;
				}
				this._cboAsseseeRepFlg = value;
				cboAsseseeRepFlg = this._cboAsseseeRepFlg;
				if (cboAsseseeRepFlg != null)
				{
					cboAsseseeRepFlg.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual ComboBox cboStartUpDPIITFlag
		{
			get
			{
				return this._cboStartUpDPIITFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboStartUpDPIITFlag = value;
			}
		}

		internal virtual Label Label420
		{
			get
			{
				return this._Label420;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label420 = value;
			}
		}

		internal virtual TextBox txtRecgnNumAllottedByDPIIT
		{
			get
			{
				return this._txtRecgnNumAllottedByDPIIT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtRecgnNumAllottedByDPIIT = value;
			}
		}

		internal virtual Label Label29
		{
			get
			{
				return this._Label29;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label29 = value;
			}
		}

		internal virtual TextBox txtCertificationNumber
		{
			get
			{
				return this._txtCertificationNumber;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtCertificationNumber = value;
			}
		}

		internal virtual Label Label421
		{
			get
			{
				return this._Label421;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label421 = value;
			}
		}

		internal virtual ComboBox cboInterMinisterialCertFlag
		{
			get
			{
				return this._cboInterMinisterialCertFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboInterMinisterialCertFlag = value;
			}
		}

		internal virtual Label Label28
		{
			get
			{
				return this._Label28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label28 = value;
			}
		}

		internal virtual ComboBox cboRepCapacity
		{
			get
			{
				return this._cboRepCapacity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboRepCapacity = value;
			}
		}

		internal virtual Label Label253
		{
			get
			{
				return this._Label253;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label253 = value;
			}
		}

		internal virtual FpSpread sprGST
		{
			get
			{
				return this._sprGST;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprGST_MouseDown);
				FpSpread sprGST = this._sprGST;
				if (sprGST != null)
				{
					sprGST.MouseDown -= value2;
				}
				this._sprGST = value;
				sprGST = this._sprGST;
				if (sprGST != null)
				{
					sprGST.MouseDown += value2;
				}
			}
		}

		internal virtual SheetView sprGST_Sheet1
		{
			get
			{
				return this._sprGST_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprGST_Sheet1 = value;
			}
		}

		internal virtual Label Label422
		{
			get
			{
				return this._Label422;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label422 = value;
			}
		}

		internal virtual TextBox txtCapitalBalance
		{
			get
			{
				return this._txtCapitalBalance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtCapitalBalance = value;
			}
		}

		internal virtual TextBox txtTotalAmtOfShare
		{
			get
			{
				return this._txtTotalAmtOfShare;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalAmtOfShare = value;
			}
		}

		internal virtual Label Label423
		{
			get
			{
				return this._Label423;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label423 = value;
			}
		}

		internal virtual Label Label424
		{
			get
			{
				return this._Label424;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label424 = value;
			}
		}

		internal virtual TextBox txtNumberOfFirms
		{
			get
			{
				return this._txtNumberOfFirms;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtNumberOfFirms = value;
			}
		}

		internal virtual Label Label425
		{
			get
			{
				return this._Label425;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label425 = value;
			}
		}

		internal virtual FpSpread sprSchIFPartenerDetail
		{
			get
			{
				return this._sprSchIFPartenerDetail;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprSchIFPartenerDetail_MouseDown);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprSchIFPartenerDetail_Change);
				AdvanceEventHandler value4 = new AdvanceEventHandler(this.sprSchIFPartenerDetail_Advance);
				FpSpread sprSchIFPartenerDetail = this._sprSchIFPartenerDetail;
				if (sprSchIFPartenerDetail != null)
				{
					sprSchIFPartenerDetail.MouseDown -= value2;
					sprSchIFPartenerDetail.Change -= value3;
					sprSchIFPartenerDetail.Advance -= value4;
				}
				this._sprSchIFPartenerDetail = value;
				sprSchIFPartenerDetail = this._sprSchIFPartenerDetail;
				if (sprSchIFPartenerDetail != null)
				{
					sprSchIFPartenerDetail.MouseDown += value2;
					sprSchIFPartenerDetail.Change += value3;
					sprSchIFPartenerDetail.Advance += value4;
				}
			}
		}

		internal virtual SheetView sprSchIFPartenerDetail_Sheet1
		{
			get
			{
				return this._sprSchIFPartenerDetail_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchIFPartenerDetail_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprLTCG
		{
			get
			{
				return this._sprLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.sprLTCG_Change);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
				FpSpread sprLTCG = this._sprLTCG;
				if (sprLTCG != null)
				{
					sprLTCG.Change -= value2;
					sprLTCG.ButtonClicked -= value3;
				}
				this._sprLTCG = value;
				sprLTCG = this._sprLTCG;
				if (sprLTCG != null)
				{
					sprLTCG.Change += value2;
					sprLTCG.ButtonClicked += value3;
				}
			}
		}

		internal virtual SheetView sprLTCG_Sheet1
		{
			get
			{
				return this._sprLTCG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprLTCG_Sheet1 = value;
			}
		}

		internal virtual ToolTip ToolTip2
		{
			get
			{
				return this._ToolTip2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._ToolTip2 = value;
			}
		}

		internal virtual GroupBox grbITRDetails
		{
			get
			{
				return this._grbITRDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._grbITRDetails = value;
			}
		}

		internal virtual Button btnITRDetails
		{
			get
			{
				return this._btnITRDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.btnITRDetails_Click);
				Button btnITRDetails = this._btnITRDetails;
				if (btnITRDetails != null)
				{
					btnITRDetails.Click -= value2;
				}
				this._btnITRDetails = value;
				btnITRDetails = this._btnITRDetails;
				if (btnITRDetails != null)
				{
					btnITRDetails.Click += value2;
				}
			}
		}

		internal virtual TextBox txtITRDetails
		{
			get
			{
				return this._txtITRDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRDetails = value;
			}
		}

		internal virtual FpSpread sprITRDetails
		{
			get
			{
				return this._sprITRDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITRDetails_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprITRDetails_Change);
				MouseEventHandler value4 = new MouseEventHandler(this.sprITRDetails_MouseDown);
				FpSpread sprITRDetails = this._sprITRDetails;
				if (sprITRDetails != null)
				{
					sprITRDetails.Advance -= value2;
					sprITRDetails.Change -= value3;
					sprITRDetails.MouseDown -= value4;
				}
				this._sprITRDetails = value;
				sprITRDetails = this._sprITRDetails;
				if (sprITRDetails != null)
				{
					sprITRDetails.Advance += value2;
					sprITRDetails.Change += value3;
					sprITRDetails.MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprITRDetails_Sheet1
		{
			get
			{
				return this._sprITRDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITRDetails_Sheet1 = value;
			}
		}

		internal virtual Label Label429
		{
			get
			{
				return this._Label429;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label429 = value;
			}
		}

		internal virtual Label Label428
		{
			get
			{
				return this._Label428;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label428 = value;
			}
		}

		internal virtual MaskedTextBox mskDateofBusCommencement
		{
			get
			{
				return this._mskDateofBusCommencement;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskDateofBusCommencement = value;
			}
		}

		internal virtual Label Label431
		{
			get
			{
				return this._Label431;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label431 = value;
			}
		}

		internal virtual FpSpread sprCGDeduction54EC
		{
			get
			{
				return this._sprCGDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.sprCGDeduction54EC_Change);
				MouseEventHandler value3 = new MouseEventHandler(this.sprCGDeduction54EC_MouseDown);
				AdvanceEventHandler value4 = new AdvanceEventHandler(this.sprCGDeduction54EC_Advance);
				FpSpread sprCGDeduction54EC = this._sprCGDeduction54EC;
				if (sprCGDeduction54EC != null)
				{
					sprCGDeduction54EC.Change -= value2;
					sprCGDeduction54EC.MouseDown -= value3;
					sprCGDeduction54EC.Advance -= value4;
				}
				this._sprCGDeduction54EC = value;
				sprCGDeduction54EC = this._sprCGDeduction54EC;
				if (sprCGDeduction54EC != null)
				{
					sprCGDeduction54EC.Change += value2;
					sprCGDeduction54EC.MouseDown += value3;
					sprCGDeduction54EC.Advance += value4;
				}
			}
		}

		internal virtual SheetView sprCGDeduction54EC_Sheet1
		{
			get
			{
				return this._sprCGDeduction54EC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprCGDeduction54EC_Sheet1 = value;
			}
		}

		internal virtual Label Label430
		{
			get
			{
				return this._Label430;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label430 = value;
			}
		}

		internal virtual TextBox txtTotalDeduction54EC
		{
			get
			{
				return this._txtTotalDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtTotalDeduction54B_TextChanged);
				TextBox txtTotalDeduction54EC = this._txtTotalDeduction54EC;
				if (txtTotalDeduction54EC != null)
				{
					txtTotalDeduction54EC.TextChanged -= value2;
				}
				this._txtTotalDeduction54EC = value;
				txtTotalDeduction54EC = this._txtTotalDeduction54EC;
				if (txtTotalDeduction54EC != null)
				{
					txtTotalDeduction54EC.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label387
		{
			get
			{
				return this._Label387;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label387 = value;
			}
		}
	}
}

using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label479
		{
			get
			{
				return this._Label479;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label479 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label486
		{
			get
			{
				return this._Label486;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label486 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtActRegsRequired
		{
			get
			{
				return this._txtActRegsRequired;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtActRegsRequired = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label485
		{
			get
			{
				return this._Label485;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label485 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label481
		{
			get
			{
				return this._Label481;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label481 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label480
		{
			get
			{
				return this._Label480;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label480 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRegNo
		{
			get
			{
				return this._txtRegNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtRegNo = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDateOfReg
		{
			get
			{
				return this._mskDateOfReg;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskDateOfReg = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkprintdate
		{
			get
			{
				return this._chkprintdate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._chkprintdate = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox ChkuploadITR
		{
			get
			{
				return this._ChkuploadITR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._ChkuploadITR = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
		{
			get
			{
				return this._spr115TDPaymentDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr115TDPaymentDetails = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
		{
			get
			{
				return this._spr115TDPaymentDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr115TDPaymentDetails_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label487
		{
			get
			{
				return this._Label487;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label487 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label490
		{
			get
			{
				return this._Label490;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label490 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label489
		{
			get
			{
				return this._Label489;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label489 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label488
		{
			get
			{
				return this._Label488;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label488 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label63
		{
			get
			{
				return this._Label63;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label63 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
		{
			get
			{
				return this._chkEditGCSetoff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._chkEditGCSetoff = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkPDF
		{
			get
			{
				return this._chkPDF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._chkPDF = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label491
		{
			get
			{
				return this._Label491;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label491 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txttotHPInt
		{
			get
			{
				return this._txttotHPInt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txttotHPInt = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label492
		{
			get
			{
				return this._Label492;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label492 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
		{
			get
			{
				return this._sprHPInterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprHPInterest_Change;
				FarPoint.Win.Spread.AdvanceEventHandler value3 = this.sprHPInterest_Advance;
				System.Windows.Forms.MouseEventHandler value4 = this.sprHPInterest_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprHPInterest;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Advance -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				this._sprHPInterest = value;
				fpSpread = this._sprHPInterest;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Advance += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
		{
			get
			{
				return this._sprHPInterest_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprHPInterest_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
		{
			get
			{
				return this._txtTotalLTCGImmblPrprty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalLTCGImmblPrprty = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotLTCGAF23July
		{
			get
			{
				return this._txtTotLTCGAF23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotLTCGAF23July = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotLTCGBF23July
		{
			get
			{
				return this._txtTotLTCGBF23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotLTCGBF23July = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label573
		{
			get
			{
				return this._Label573;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label573 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label572
		{
			get
			{
				return this._Label572;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label572 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label568
		{
			get
			{
				return this._Label568;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label568 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label493
		{
			get
			{
				return this._Label493;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label493 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label582
		{
			get
			{
				return this._Label582;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label582 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividend22f
		{
			get
			{
				return this._txtDividend22f;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtDividend22f = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRawdiambusiness
		{
			get
			{
				return this._txtRawdiambusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = this.txtPGFromBusiness_TextChanged;
				TextBox textBox = this._txtRawdiambusiness;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				this._txtRawdiambusiness = value;
				textBox = this._txtRawdiambusiness;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label494
		{
			get
			{
				return this._Label494;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label494 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label495
		{
			get
			{
				return this._Label495;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label495 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTCG20Per
		{
			get
			{
				return this._txtSTCG20Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = this.txtSTGCAppRate_TextChanged;
				TextBox textBox = this._txtSTCG20Per;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				this._txtSTCG20Per = value;
				textBox = this._txtSTCG20Per;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label497
		{
			get
			{
				return this._Label497;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label497 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLTCG125Per
		{
			get
			{
				return this._txtLTCG125Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = this.txtLTCG15Per_TextChanged;
				TextBox textBox = this._txtLTCG125Per;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				this._txtLTCG125Per = value;
				textBox = this._txtLTCG125Per;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112A
		{
			get
			{
				return this._txtTot112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot112A = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112AAft23July
		{
			get
			{
				return this._txtTot112AAft23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot112AAft23July = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot112ABef23July
		{
			get
			{
				return this._txtTot112ABef23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot112ABef23July = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label498
		{
			get
			{
				return this._Label498;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label498 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label509
		{
			get
			{
				return this._Label509;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label509 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label499
		{
			get
			{
				return this._Label499;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label499 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115AD
		{
			get
			{
				return this._txtTot115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115ADAft23July
		{
			get
			{
				return this._txtTot115ADAft23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot115ADAft23July = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot115ADBef23July
		{
			get
			{
				return this._txtTot115ADBef23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTot115ADBef23July = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label500
		{
			get
			{
				return this._Label500;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label500 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label502
		{
			get
			{
				return this._Label502;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label502 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label503
		{
			get
			{
				return this._Label503;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label503 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox Chkmanual
		{
			get
			{
				return this._Chkmanual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Chkmanual = value;
			}
		}

		internal virtual System.Windows.Forms.LinkLabel LinkLabel1
		{
			get
			{
				return this._LinkLabel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.LinkLabelLinkClickedEventHandler value2 = this.LinkLabel1_LinkClicked;
				LinkLabel linkLabel = this._LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				this._LinkLabel1 = value;
				linkLabel = this._LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		private void frmITR6_FormClosing(object sender, FormClosingEventArgs e)
		{
			new clsReturnFile().ReadFile(TPITRMod1.dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}

		private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboSec44ABabYesNo.Text, "Yes", TextCompare: false) == 0)
			{
				TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}

		private void frmITR6_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				this.PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F3)
			{
				this.PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F4)
			{
				this.PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F5)
			{
				this.PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F6)
			{
				this.PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F7)
			{
				this.picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F8)
			{
				this.PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F9)
			{
				this.PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F10)
			{
				this.PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
				return;
			}
			if (e.KeyCode == Keys.F11)
			{
				this.PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
		}

		private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{
			this.PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
		}
	}
}

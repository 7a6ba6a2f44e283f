using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR1_24 : System.Windows.Forms.Form
	{
		internal virtual TextBox txtInterest234A {
			get {
				return this._txtInterest234A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtInterest234C_TextChanged);
				if (this._txtInterest234A != null) {
					this._txtInterest234A.TextChanged -= value1;
				}

				this._txtInterest234A = value;
				if (this._txtInterest234A != null) {
					this._txtInterest234A.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtTotTxplsIntrst {
			get {
				return this._txtTotTxplsIntrst;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtTotTxplsIntrst_TextChanged);
				if (this._txtTotTxplsIntrst != null) {
					this._txtTotTxplsIntrst.TextChanged -= value1;
				}

				this._txtTotTxplsIntrst = value;
				if (this._txtTotTxplsIntrst != null) {
					this._txtTotTxplsIntrst.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtTotIntrstPayable {
			get {
				return this._txtTotIntrstPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtTotIntrstPayable_TextChanged);
				if (this._txtTotIntrstPayable != null) {
					this._txtTotIntrstPayable.TextChanged -= value1;
				}

				this._txtTotIntrstPayable = value;
				if (this._txtTotIntrstPayable != null) {
					this._txtTotIntrstPayable.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtBalanceTaxPayable {
			get {
				return this._txtBalanceTaxPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtBalanceTaxPayable_TextChanged);
				if (this._txtBalanceTaxPayable != null) {
					this._txtBalanceTaxPayable.TextChanged -= value1;
				}

				this._txtBalanceTaxPayable = value;
				if (this._txtBalanceTaxPayable != null) {
					this._txtBalanceTaxPayable.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtRelief89 {
			get {
				return this._txtRelief89;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtRelief89_TextChanged);
				if (this._txtRelief89 != null) {
					this._txtRelief89.TextChanged -= value1;
				}

				this._txtRelief89 = value;
				if (this._txtRelief89 != null) {
					this._txtRelief89.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtTaxPlusSCEduCess {
			get {
				return this._txtTaxPlusSCEduCess;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtTaxPlusSCEduCess_TextChanged);
				if (this._txtTaxPlusSCEduCess != null) {
					this._txtTaxPlusSCEduCess.TextChanged -= value1;
				}

				this._txtTaxPlusSCEduCess = value;
				if (this._txtTaxPlusSCEduCess != null) {
					this._txtTaxPlusSCEduCess.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtEducationCess {
			get {
				return this._txtEducationCess;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtEducationCess_TextChanged);
				if (this._txtEducationCess != null) {
					this._txtEducationCess.TextChanged -= value1;
				}

				this._txtEducationCess = value;
				if (this._txtEducationCess != null) {
					this._txtEducationCess.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtTaxPayableIncome {
			get {
				return this._txtTaxPayableIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtTaxPayableIncome_TextChanged);
				if (this._txtTaxPayableIncome != null) {
					this._txtTaxPayableIncome.TextChanged -= value1;
				}

				this._txtTaxPayableIncome = value;
				if (this._txtTaxPayableIncome != null) {
					this._txtTaxPayableIncome.TextChanged += value1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16ggg {
			get {
				return this._sprTDS16ggg;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._sprTDS16ggg = value;
			}
		}

		internal virtual TextBox txtFatherName {
			get {
				return this._txtFatherName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtFatherName = value;
			}
		}

		internal virtual Label Label68 {
			get {
				return this._Label68;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label68 = value;
			}
		}

		internal virtual TextBox txtFullName {
			get {
				return this._txtFullName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtFullName = value;
			}
		}

		internal virtual Label Label67 {
			get {
				return this._Label67;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label67 = value;
			}
		}

		internal virtual MaskedTextBox mskFormDate {
			get {
				return this._mskFormDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._mskFormDate = value;
			}
		}

		internal virtual TextBox txtFormPlace {
			get {
				return this._txtFormPlace;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtFormPlace = value;
			}
		}

		internal virtual Label Label73 {
			get {
				return this._Label73;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label73 = value;
			}
		}

		internal virtual Label Label72 {
			get {
				return this._Label72;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label72 = value;
			}
		}

		internal virtual Label Label71 {
			get {
				return this._Label71;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label71 = value;
			}
		}

		internal virtual Label Label78 {
			get {
				return this._Label78;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label78 = value;
			}
		}

		internal virtual Label Label77 {
			get {
				return this._Label77;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label77 = value;
			}
		}

		internal virtual Label Label76 {
			get {
				return this._Label76;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label76 = value;
			}
		}

		internal virtual TextBox txtTRPAmount {
			get {
				return this._txtTRPAmount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtTRPAmount = value;
			}
		}

		internal virtual TextBox txtNameOfTRP {
			get {
				return this._txtNameOfTRP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtNameOfTRP = value;
			}
		}

		internal virtual TextBox txtTRPIDNo {
			get {
				return this._txtTRPIDNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtTRPIDNo = value;
			}
		}

		internal virtual GroupBox GroupBox1 {
			get {
				return this._GroupBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._GroupBox1 = value;
			}
		}

		internal virtual Label Label84 {
			get {
				return this._Label84;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label84 = value;
			}
		}

		internal virtual Label Label83 {
			get {
				return this._Label83;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label83 = value;
			}
		}

		internal virtual Label Label82 {
			get {
				return this._Label82;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label82 = value;
			}
		}

		internal virtual Label Label81 {
			get {
				return this._Label81;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label81 = value;
			}
		}

		internal virtual Label Label80 {
			get {
				return this._Label80;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label80 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GA {
			get {
				return this._spr80GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GA_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GA_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GA_EditChange);
				MouseEventHandler value4 = new MouseEventHandler(this.spr80GA_MouseDown);
				if (this._spr80GA != null) {
					this._spr80GA.Advance -= value1;
					this._spr80GA.Change -= value2;
					this._spr80GA.EditChange -= value3;
					((Control)this._spr80GA).MouseDown -= value4;
				}

				this._spr80GA = value;
				if (this._spr80GA != null) {
					this._spr80GA.Advance += value1;
					this._spr80GA.Change += value2;
					this._spr80GA.EditChange += value3;
					((Control)this._spr80GA).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1 {
			get {
				return this._spr80GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._spr80GA_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GD {
			get {
				return this._spr80GD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GD_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GD_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GD_EditChange);
				MouseEventHandler value4 = new MouseEventHandler(this.spr80GD_MouseDown);
				if (this._spr80GD != null) {
					this._spr80GD.Advance -= value1;
					this._spr80GD.Change -= value2;
					this._spr80GD.EditChange -= value3;
					((Control)this._spr80GD).MouseDown -= value4;
				}

				this._spr80GD = value;
				if (this._spr80GD != null) {
					this._spr80GD.Advance += value1;
					this._spr80GD.Change += value2;
					this._spr80GD.EditChange += value3;
					((Control)this._spr80GD).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1 {
			get {
				return this._spr80GD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._spr80GD_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GC {
			get {
				return this._spr80GC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GC_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GC_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GC_EditChange);
				MouseEventHandler value4 = new MouseEventHandler(this.spr80GC_MouseDown);
				if (this._spr80GC != null) {
					this._spr80GC.Advance -= value1;
					this._spr80GC.Change -= value2;
					this._spr80GC.EditChange -= value3;
					((Control)this._spr80GC).MouseDown -= value4;
				}

				this._spr80GC = value;
				if (this._spr80GC != null) {
					this._spr80GC.Advance += value1;
					this._spr80GC.Change += value2;
					this._spr80GC.EditChange += value3;
					((Control)this._spr80GC).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1 {
			get {
				return this._spr80GC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._spr80GC_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GB {
			get {
				return this._spr80GB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GB_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GB_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GB_EditChange);
				MouseEventHandler value4 = new MouseEventHandler(this.spr80GB_MouseDown);
				if (this._spr80GB != null) {
					this._spr80GB.Advance -= value1;
					this._spr80GB.Change -= value2;
					this._spr80GB.EditChange -= value3;
					((Control)this._spr80GB).MouseDown -= value4;
				}

				this._spr80GB = value;
				if (this._spr80GB != null) {
					this._spr80GB.Advance += value1;
					this._spr80GB.Change += value2;
					this._spr80GB.EditChange += value3;
					((Control)this._spr80GB).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1 {
			get {
				return this._spr80GB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._spr80GB_Sheet1 = value;
			}
		}

		internal virtual TextBox txtAmtDonationC {
			get {
				return this._txtAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtAmtDonationA_TextChanged);
				if (this._txtAmtDonationC != null) {
					this._txtAmtDonationC.TextChanged -= value1;
				}

				this._txtAmtDonationC = value;
				if (this._txtAmtDonationC != null) {
					this._txtAmtDonationC.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtAmtDonationB {
			get {
				return this._txtAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtAmtDonationA_TextChanged);
				if (this._txtAmtDonationB != null) {
					this._txtAmtDonationB.TextChanged -= value1;
				}

				this._txtAmtDonationB = value;
				if (this._txtAmtDonationB != null) {
					this._txtAmtDonationB.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtAmtDonationA {
			get {
				return this._txtAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtAmtDonationA_TextChanged);
				if (this._txtAmtDonationA != null) {
					this._txtAmtDonationA.TextChanged -= value1;
				}

				this._txtAmtDonationA = value;
				if (this._txtAmtDonationA != null) {
					this._txtAmtDonationA.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtTotalDonat80G {
			get {
				return this._txtTotalDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtTotalDonat80G = value;
			}
		}

		internal virtual TextBox txtAmtDonationD {
			get {
				return this._txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtAmtDonationA_TextChanged);
				if (this._txtAmtDonationD != null) {
					this._txtAmtDonationD.TextChanged -= value1;
				}

				this._txtAmtDonationD = value;
				if (this._txtAmtDonationD != null) {
					this._txtAmtDonationD.TextChanged += value1;
				}
			}
		}

		internal virtual ComboBox cboEmployerCategory {
			get {
				return this._cboEmployerCategory;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._cboEmployerCategory = value;
			}
		}

		internal virtual ToolTip ToolTip1 {
			get {
				return this._ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				DrawToolTipEventHandler value1 = new DrawToolTipEventHandler(this.ToolTip1_Draw);
				if (this._ToolTip1 != null) {
					this._ToolTip1.Draw -= value1;
				}

				this._ToolTip1 = value;
				if (this._ToolTip1 != null) {
					this._ToolTip1.Draw += value1;
				}
			}
		}

		internal virtual TextBox txtAddress2 {
			get {
				return this._txtAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._txtAddress2 = value;
			}
		}

		internal virtual Label Label16 {
			get {
				return this._Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label16 = value;
			}
		}

		internal virtual Label Label40 {
			get {
				return this._Label40;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label40 = value;
			}
		}

		internal virtual Label Label41 {
			get {
				return this._Label41;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				this._Label41 = value;
			}
		}

		internal virtual TextBox txtELgAmtDonationB {
			get {
				return this._txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
				if (this._txtELgAmtDonationB != null) {
					this._txtELgAmtDonationB.TextChanged -= value1;
				}

				this._txtELgAmtDonationB = value;
				if (this._txtELgAmtDonationB != null) {
					this._txtELgAmtDonationB.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtELgAmtDonationA {
			get {
				return this._txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
				if (this._txtELgAmtDonationA != null) {
					this._txtELgAmtDonationA.TextChanged -= value1;
				}

				this._txtELgAmtDonationA = value;
				if (this._txtELgAmtDonationA != null) {
					this._txtELgAmtDonationA.TextChanged += value1;
				}
			}
		}

		internal virtual TextBox txtELgAmtDonationD {
			get {
				return this._txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = new EventHandler(this.txtELgAmtDonationA_TextChanged);
				if (this._txtELgAmtDonationD != null) {
					this._txtELgAmtDonationD.TextChanged -= value1;
				}

				this._txtELgAmtDonationD = value;
				if (this._txtELgAmtDonationD != null) {
					this._txtELgAmtDonationD.TextChanged += value1;
				}
			}
		}
	}
}

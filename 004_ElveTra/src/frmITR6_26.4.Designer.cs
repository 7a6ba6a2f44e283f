using Microsoft.VisualBasic;

using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchUD_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1 {
			get { return this._sprSchUD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprSchUD_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage10")]
		private TabPage _TabPage10;
		internal virtual TabPage TabPage10 {
			get { return this._TabPage10; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage10 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label70")]
		private Label _Label70;
		internal virtual Label Label70 {
			get { return this._Label70; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label70 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GA")]
		private FarPoint.Win.Spread.FpSpread _spr80GA;
		internal virtual FarPoint.Win.Spread.FpSpread spr80GA {
			get { return this._spr80GA; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.spr80GA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.spr80GA_Change;
				MouseEventHandler MouseDown = this.spr80GA_MouseDown;
				EventHandler Leave = this.spr80GA_Leave;
				EventHandler Enter = this.spr80GA_Enter;
				if (this._spr80GA != null) {
					this._spr80GA.Advance -= Advance;
					this._spr80GA.Change -= Change;
					this._spr80GA.MouseDown -= MouseDown;
					this._spr80GA.Leave -= Leave;
					this._spr80GA.Enter -= Enter;
				}
				this._spr80GA = value;
				if (this._spr80GA != null) {
					this._spr80GA.Advance += Advance;
					this._spr80GA.Change += Change;
					this._spr80GA.MouseDown += MouseDown;
					this._spr80GA.Leave += Leave;
					this._spr80GA.Enter += Enter;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1 {
			get { return this._spr80GA_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80GA_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label181")]
		private Label _Label181;
		internal virtual Label Label181 {
			get { return this._Label181; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label181 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GD")]
		private FarPoint.Win.Spread.FpSpread _spr80GD;
		internal virtual FarPoint.Win.Spread.FpSpread spr80GD {
			get { return this._spr80GD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.spr80GD_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.spr80GD_Change;
				MouseEventHandler MouseDown = this.spr80GD_MouseDown;
				EventHandler Leave = this.spr80GD_Leave;
				EventHandler Enter = this.spr80GD_Enter;
				if (this._spr80GD != null) {
					this._spr80GD.Advance -= Advance;
					this._spr80GD.Change -= Change;
					this._spr80GD.MouseDown -= MouseDown;
					this._spr80GD.Leave -= Leave;
					this._spr80GD.Enter -= Enter;
				}
				this._spr80GD = value;
				if (this._spr80GD != null) {
					this._spr80GD.Advance += Advance;
					this._spr80GD.Change += Change;
					this._spr80GD.MouseDown += MouseDown;
					this._spr80GD.Leave += Leave;
					this._spr80GD.Enter += Enter;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GD_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1 {
			get { return this._spr80GD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80GD_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GC")]
		private FarPoint.Win.Spread.FpSpread _spr80GC;
		internal virtual FarPoint.Win.Spread.FpSpread spr80GC {
			get { return this._spr80GC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.spr80GC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.spr80GC_Change;
				MouseEventHandler MouseDown = this.spr80GC_MouseDown;
				EventHandler Leave = this.spr80GC_Leave;
				EventHandler Enter = this.spr80GC_Enter;
				if (this._spr80GC != null) {
					this._spr80GC.Advance -= Advance;
					this._spr80GC.Change -= Change;
					this._spr80GC.MouseDown -= MouseDown;
					this._spr80GC.Leave -= Leave;
					this._spr80GC.Enter -= Enter;
				}
				this._spr80GC = value;
				if (this._spr80GC != null) {
					this._spr80GC.Advance += Advance;
					this._spr80GC.Change += Change;
					this._spr80GC.MouseDown += MouseDown;
					this._spr80GC.Leave += Leave;
					this._spr80GC.Enter += Enter;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GC_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1 {
			get { return this._spr80GC_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80GC_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label185")]
		private Label _Label185;
		internal virtual Label Label185 {
			get { return this._Label185; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label185 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GB")]
		private FarPoint.Win.Spread.FpSpread _spr80GB;
		internal virtual FarPoint.Win.Spread.FpSpread spr80GB {
			get { return this._spr80GB; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.spr80GB_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.spr80GB_Change;
				MouseEventHandler MouseDown = this.spr80GB_MouseDown;
				EventHandler Leave = this.spr80GB_Leave;
				EventHandler Enter = this.spr80GB_Enter;
				if (this._spr80GB != null) {
					this._spr80GB.Advance -= Advance;
					this._spr80GB.Change -= Change;
					this._spr80GB.MouseDown -= MouseDown;
					this._spr80GB.Leave -= Leave;
					this._spr80GB.Enter -= Enter;
				}
				this._spr80GB = value;
				if (this._spr80GB != null) {
					this._spr80GB.Advance += Advance;
					this._spr80GB.Change += Change;
					this._spr80GB.MouseDown += MouseDown;
					this._spr80GB.Leave += Leave;
					this._spr80GB.Enter += Enter;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GB_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1 {
			get { return this._spr80GB_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80GB_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label184")]
		private Label _Label184;
		internal virtual Label Label184 {
			get { return this._Label184; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label184 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label183")]
		private Label _Label183;
		internal virtual Label Label183 {
			get { return this._Label183; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label183 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label182")]
		private Label _Label182;
		internal virtual Label Label182 {
			get { return this._Label182; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label182 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage22")]
		private TabPage _TabPage22;
		internal virtual TabPage TabPage22 {
			get { return this._TabPage22; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage22 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label264")]
		private Label _Label264;
		internal virtual Label Label264 {
			get { return this._Label264; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label264 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IA")]
		private FarPoint.Win.Spread.FpSpread _sprSch80IA;
		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IA {
			get { return this._sprSch80IA; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprSch80IA = value; }
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSch80IA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSch80IA_Sheet1 {
			get { return this._sprSch80IA_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprSch80IA_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label263")]
		private Label _Label263;
		internal virtual Label Label263 {
			get { return this._Label263; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label263 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IB")]
		private FarPoint.Win.Spread.FpSpread _sprSch80IB;
		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB {
			get { return this._sprSch80IB; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprSch80IB = value; }
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IB_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSch80IB_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1 {
			get { return this._sprSch80IB_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprSch80IB_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80ICIE")]
		private FarPoint.Win.Spread.FpSpread _spr80ICIE;
		internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE {
			get { return this._spr80ICIE; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80ICIE = value; }
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80ICIE_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80ICIE_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1 {
			get { return this._spr80ICIE_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._spr80ICIE_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label202")]
		private Label _Label202;
		internal virtual Label Label202 {
			get { return this._Label202; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label202 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label176")]
		private Label _Label176;
		internal virtual Label Label176 {
			get { return this._Label176; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label176 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage21")]
		private TabPage _TabPage21;
		internal virtual TabPage TabPage21 {
			get { return this._TabPage21; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage21 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage11")]
		private TabPage _TabPage11;
		internal virtual TabPage TabPage11 {
			get { return this._TabPage11; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage11 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label73")]
		private Label _Label73;
		internal virtual Label Label73 {
			get { return this._Label73; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label73 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label72")]
		private Label _Label72;
		internal virtual Label Label72 {
			get { return this._Label72; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label72 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage12")]
		private TabPage _TabPage12;
		internal virtual TabPage TabPage12 {
			get { return this._TabPage12; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage12 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtSellerTDS")]
		private TextBox _txtSellerTDS;
		internal virtual TextBox txtSellerTDS {
			get { return this._txtSellerTDS; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler obj = this.txtSellerTDS_TextChanged;
				if (this._txtSellerTDS != null) {
					this._txtSellerTDS.TextChanged -= obj;
				}
				this._txtSellerTDS = value;
				if (this._txtSellerTDS != null) {
					this._txtSellerTDS.TextChanged += obj;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label277")]
		private Label _Label277;
		internal virtual Label Label277 {
			get { return this._Label277; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label277 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS")]
		private FarPoint.Win.Spread.FpSpread _sprTCS;
		internal virtual FarPoint.Win.Spread.FpSpread sprTCS {
			get { return this._sprTCS; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.sprTCS_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.sprTCS_Change;
				EventHandler Leave = this.sprTCS_Leave;
				EventHandler Enter = this.sprTCS_Enter;
				MouseEventHandler MouseDown = this.sprTCS_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler ComboCloseUp = this.sprTCS_ComboCloseUp;
				if (this._sprTCS != null) {
					this._sprTCS.Advance -= Advance;
					this._sprTCS.Change -= Change;
					this._sprTCS.Leave -= Leave;
					this._sprTCS.Enter -= Enter;
					this._sprTCS.MouseDown -= MouseDown;
					this._sprTCS.ComboCloseUp -= ComboCloseUp;
				}
				this._sprTCS = value;
				if (this._sprTCS != null) {
					this._sprTCS.Advance += Advance;
					this._sprTCS.Change += Change;
					this._sprTCS.Leave += Leave;
					this._sprTCS.Enter += Enter;
					this._sprTCS.MouseDown += MouseDown;
					this._sprTCS.ComboCloseUp += ComboCloseUp;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1 {
			get { return this._sprTCS_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprTCS_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalTCS")]
		private TextBox _txtTotalTCS;
		internal virtual TextBox txtTotalTCS {
			get { return this._txtTotalTCS; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler obj = this.txtTotalTCS_TextChanged;
				if (this._txtTotalTCS != null) {
					this._txtTotalTCS.TextChanged -= obj;
				}
				this._txtTotalTCS = value;
				if (this._txtTotalTCS != null) {
					this._txtTotalTCS.TextChanged += obj;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label172")]
		private Label _Label172;
		internal virtual Label Label172 {
			get { return this._Label172; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label172 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label171")]
		private Label _Label171;
		internal virtual Label Label171 {
			get { return this._Label171; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label171 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalAdvanceTax")]
		private TextBox _txtTotalAdvanceTax;
		internal virtual TextBox txtTotalAdvanceTax {
			get { return this._txtTotalAdvanceTax; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._txtTotalAdvanceTax = value; }
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTDS16A")]
		private TextBox _txtTDS16A;
		internal virtual TextBox txtTDS16A {
			get { return this._txtTDS16A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler obj = this.txtTDS16A_TextChanged;
				if (this._txtTDS16A != null) {
					this._txtTDS16A.TextChanged -= obj;
				}
				this._txtTDS16A = value;
				if (this._txtTDS16A != null) {
					this._txtTDS16A.TextChanged += obj;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label196")]
		private Label _Label196;
		internal virtual Label Label196 {
			get { return this._Label196; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label196 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label76")]
		private Label _Label76;
		internal virtual Label Label76 {
			get { return this._Label76; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label76 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label74")]
		private Label _Label74;
		internal virtual Label Label74 {
			get { return this._Label74; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label74 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprAdvanceTax")]
		private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;
		internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax {
			get { return this._sprAdvanceTax; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Advance = this.sprAdvanceTax_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Change = this.sprAdvanceTax_Change;
				MouseEventHandler MouseDown = this.sprAdvanceTax_MouseDown;
				EventHandler Enter = this.sprAdvanceTax_Enter;
				EventHandler Leave = this.sprAdvanceTax_Leave;
				if (this._sprAdvanceTax != null) {
					this._sprAdvanceTax.Advance -= Advance;
					this._sprAdvanceTax.Change -= Change;
					this._sprAdvanceTax.MouseDown -= MouseDown;
					this._sprAdvanceTax.Enter -= Enter;
					this._sprAdvanceTax.Leave -= Leave;
				}
				this._sprAdvanceTax = value;
				if (this._sprAdvanceTax != null) {
					this._sprAdvanceTax.Advance += Advance;
					this._sprAdvanceTax.Change += Change;
					this._sprAdvanceTax.MouseDown += MouseDown;
					this._sprAdvanceTax.Enter += Enter;
					this._sprAdvanceTax.Leave += Leave;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprAdvanceTax_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1 {
			get { return this._sprAdvanceTax_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._sprAdvanceTax_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label278")]
		private Label _Label278;
		internal virtual Label Label278 {
			get { return this._Label278; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label278 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage13")]
		private TabPage _TabPage13;
		internal virtual TabPage TabPage13 {
			get { return this._TabPage13; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._TabPage13 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboTR")]
		private ComboBox _cboTR;
		internal virtual ComboBox cboTR {
			get { return this._cboTR; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._cboTR = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label115")]
		private Label _Label115;
		internal virtual Label Label115 {
			get { return this._Label115; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label115 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label219")]
		private Label _Label219;
		internal virtual Label Label219 {
			get { return this._Label219; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label219 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalTaxRefund")]
		private TextBox _txtTotalTaxRefund;
		internal virtual TextBox txtTotalTaxRefund {
			get { return this._txtTotalTaxRefund; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._txtTotalTaxRefund = value; }
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label221")]
		private Label _Label221;
		internal virtual Label Label221 {
			get { return this._Label221; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label221 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label218")]
		private Label _Label218;
		internal virtual Label Label218 {
			get { return this._Label218; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { this._Label218 = value; }
		}
	}
}

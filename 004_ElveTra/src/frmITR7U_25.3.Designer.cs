namespace ElveTra
{
	public partial class frmITR7U_25 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxPayableOnTotalIncome")]
		private global::System.Windows.Forms.TextBox _txtTaxPayableOnTotalIncome;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label408")]
		private global::System.Windows.Forms.Label _Label408;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label409")]
		private global::System.Windows.Forms.Label _Label409;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprAmtAccumulatedDetail")]
		private global::FarPoint.Win.Spread.FpSpread _sprAmtAccumulatedDetail;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label529")]
		private global::System.Windows.Forms.Label _Label529;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label537")]
		private global::System.Windows.Forms.Label _Label537;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtHousePropIncome")]
		private global::System.Windows.Forms.TextBox _txtHousePropIncome;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage10")]
		private global::System.Windows.Forms.TabPage _TabPage10;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label518")]
		private global::System.Windows.Forms.Label _Label518;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label517")]
		private global::System.Windows.Forms.Label _Label517;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLNamePY")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchLNamePY;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLNamePY_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchLNamePY_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label519")]
		private global::System.Windows.Forms.Label _Label519;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLAuthorName")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchLAuthorName;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLAuthorName_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchLAuthorName_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLRelativesName")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchLRelativesName;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLRelativesName_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchLRelativesName_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label521")]
		private global::System.Windows.Forms.Label _Label521;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLContribution")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchLContribution;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLContribution_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchLContribution_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label520")]
		private global::System.Windows.Forms.Label _Label520;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage11")]
		private global::System.Windows.Forms.TabPage _TabPage11;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label522")]
		private global::System.Windows.Forms.Label _Label522;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLA")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchLA;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchLA_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchLA_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label523")]
		private global::System.Windows.Forms.Label _Label523;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchET")]
		private global::FarPoint.Win.Spread.FpSpread _sprSchET;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchET_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSchET_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label524")]
		private global::System.Windows.Forms.Label _Label524;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label525")]
		private global::System.Windows.Forms.Label _Label525;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label526")]
		private global::System.Windows.Forms.Label _Label526;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label527")]
		private global::System.Windows.Forms.Label _Label527;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label528")]
		private global::System.Windows.Forms.Label _Label528;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label530")]
		private global::System.Windows.Forms.Label _Label530;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label531")]
		private global::System.Windows.Forms.Label _Label531;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label532")]
		private global::System.Windows.Forms.Label _Label532;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label533")]
		private global::System.Windows.Forms.Label _Label533;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Button2")]
		private global::System.Windows.Forms.Button _Button2;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label534")]
		private global::System.Windows.Forms.Label _Label534;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread3")]
		private global::FarPoint.Win.Spread.FpSpread _FpSpread3;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("SheetView3")]
		private global::FarPoint.Win.Spread.SheetView _SheetView3;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("GroupBox3")]
		private global::System.Windows.Forms.GroupBox _GroupBox3;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread4")]
		private global::FarPoint.Win.Spread.FpSpread _FpSpread4;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("SheetView4")]
		private global::FarPoint.Win.Spread.SheetView _SheetView4;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage9")]
		private global::System.Windows.Forms.TabPage _TabPage9;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label68")]
		private global::System.Windows.Forms.Label _Label68;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("ComboBox6")]
		private global::System.Windows.Forms.ComboBox _ComboBox6;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label76")]
		private global::System.Windows.Forms.Label _Label76;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("ComboBox7")]
		private global::System.Windows.Forms.ComboBox _ComboBox7;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label77")]
		private global::System.Windows.Forms.Label _Label77;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label78")]
		private global::System.Windows.Forms.Label _Label78;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label432")]
		private global::System.Windows.Forms.Label _Label432;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label433")]
		private global::System.Windows.Forms.Label _Label433;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label434")]
		private global::System.Windows.Forms.Label _Label434;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label435")]
		private global::System.Windows.Forms.Label _Label435;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label436")]
		private global::System.Windows.Forms.Label _Label436;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label437")]
		private global::System.Windows.Forms.Label _Label437;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label438")]
		private global::System.Windows.Forms.Label _Label438;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label439")]
		private global::System.Windows.Forms.Label _Label439;

		internal virtual global::System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome {
			get {
				return this._txtTaxPayableOnTotalIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler val = new global::System.EventHandler(this.txtTaxPayableOnTotalIncome_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtTaxPayableOnTotalIncome;
				if (textBox != null)
					textBox.TextChanged -= val;
				this._txtTaxPayableOnTotalIncome = value;
				textBox = this._txtTaxPayableOnTotalIncome;
				if (textBox != null)
					textBox.TextChanged += val;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label408 {
			get {
				return this._Label408;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label408 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label409 {
			get {
				return this._Label409;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label409 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprAmtAccumulatedDetail {
			get {
				return this._sprAmtAccumulatedDetail;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprAmtAccumulatedDetail_Advance);
				global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprAmtAccumulatedDetail_Change);
				global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprAmtAccumulatedDetail_MouseDown);
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprAmtAccumulatedDetail_Enter);
				global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprAmtAccumulatedDetail_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprAmtAccumulatedDetail;
				if (fpSpread != null) {
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.Change -= changeEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				this._sprAmtAccumulatedDetail = value;
				fpSpread = this._sprAmtAccumulatedDetail;
				if (fpSpread != null) {
					fpSpread.Advance += advanceEventHandler;
					fpSpread.Change += changeEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label529 {
			get {
				return this._Label529;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label529 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label537 {
			get {
				return this._Label537;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label537 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHousePropIncome {
			get {
				return this._txtHousePropIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler val = new global::System.EventHandler(this.txtHousePropIncome_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtHousePropIncome;
				if (textBox != null)
					textBox.TextChanged -= val;
				this._txtHousePropIncome = value;
				textBox = this._txtHousePropIncome;
				if (textBox != null)
					textBox.TextChanged += val;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage10 {
			get {
				return this._TabPage10;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._TabPage10 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label518 {
			get {
				return this._Label518;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label518 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label517 {
			get {
				return this._Label517;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label517 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchLNamePY {
			get {
				return this._sprSchLNamePY;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLNamePY_Advance);
				global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchLNamePY_MouseDown);
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprSchLNamePY_Enter);
				global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprSchLNamePY_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchLNamePY;
				if (fpSpread != null) {
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				this._sprSchLNamePY = value;
				fpSpread = this._sprSchLNamePY;
				if (fpSpread != null) {
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchLNamePY_Sheet1 {
			get {
				return this._sprSchLNamePY_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLNamePY_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label519 {
			get {
				return this._Label519;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label519 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchLAuthorName {
			get {
				return this._sprSchLAuthorName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLAuthorName_Advance);
				global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchLAuthorName_MouseDown);
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprSchLAuthorName_Enter);
				global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprSchLAuthorName_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchLAuthorName;
				if (fpSpread != null) {
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				this._sprSchLAuthorName = value;
				fpSpread = this._sprSchLAuthorName;
				if (fpSpread != null) {
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchLAuthorName_Sheet1 {
			get {
				return this._sprSchLAuthorName_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLAuthorName_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchLRelativesName {
			get {
				return this._sprSchLRelativesName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLRelativesName_Advance);
				global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchLRelativesName_MouseDown);
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprSchLRelativesName_Enter);
				global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprSchLRelativesName_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchLRelativesName;
				if (fpSpread != null) {
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				this._sprSchLRelativesName = value;
				fpSpread = this._sprSchLRelativesName;
				if (fpSpread != null) {
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchLRelativesName_Sheet1 {
			get {
				return this._sprSchLRelativesName_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLRelativesName_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label521 {
			get {
				return this._Label521;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label521 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchLContribution {
			get {
				return this._sprSchLContribution;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchLContribution_Advance);
				global::System.Windows.Forms.MouseEventHandler mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchLContribution_MouseDown);
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.sprSchLContribution_Enter);
				global::System.EventHandler eventHandler2 = new global::System.EventHandler(this.sprSchLContribution_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchLContribution;
				if (fpSpread != null) {
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				this._sprSchLContribution = value;
				fpSpread = this._sprSchLContribution;
				if (fpSpread != null) {
					fpSpread.Advance += advanceEventHandler;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchLContribution_Sheet1 {
			get {
				return this._sprSchLContribution_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLContribution_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label520 {
			get {
				return this._Label520;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label520 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage11 {
			get {
				return this._TabPage11;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._TabPage11 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label522 {
			get {
				return this._Label522;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label522 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchLA {
			get {
				return this._sprSchLA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLA = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchLA_Sheet1 {
			get {
				return this._sprSchLA_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchLA_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label523 {
			get {
				return this._Label523;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label523 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchET {
			get {
				return this._sprSchET;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprSchET_Change);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchET;
				if (fpSpread != null)
					fpSpread.Change -= changeEventHandler;
				this._sprSchET = value;
				fpSpread = this._sprSchET;
				if (fpSpread != null)
					fpSpread.Change += changeEventHandler;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchET_Sheet1 {
			get {
				return this._sprSchET_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._sprSchET_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label524 {
			get {
				return this._Label524;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label524 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label525 {
			get {
				return this._Label525;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label525 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label526 {
			get {
				return this._Label526;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label526 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label527 {
			get {
				return this._Label527;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label527 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label528 {
			get {
				return this._Label528;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label528 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label530 {
			get {
				return this._Label530;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label530 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label531 {
			get {
				return this._Label531;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label531 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label532 {
			get {
				return this._Label532;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label532 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label533 {
			get {
				return this._Label533;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label533 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button Button2 {
			get {
				return this._Button2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Button2 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label534 {
			get {
				return this._Label534;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label534 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread3 {
			get {
				return this._FpSpread3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._FpSpread3 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView SheetView3 {
			get {
				return this._SheetView3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._SheetView3 = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox GroupBox3 {
			get {
				return this._GroupBox3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._GroupBox3 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread4 {
			get {
				return this._FpSpread4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._FpSpread4 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView SheetView4 {
			get {
				return this._SheetView4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._SheetView4 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage9 {
			get {
				return this._TabPage9;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._TabPage9 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label68 {
			get {
				return this._Label68;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label68 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox ComboBox6 {
			get {
				return this._ComboBox6;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._ComboBox6 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label76 {
			get {
				return this._Label76;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label76 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox ComboBox7 {
			get {
				return this._ComboBox7;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._ComboBox7 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label77 {
			get {
				return this._Label77;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label77 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label78 {
			get {
				return this._Label78;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label78 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label432 {
			get {
				return this._Label432;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label432 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label433 {
			get {
				return this._Label433;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label433 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label434 {
			get {
				return this._Label434;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label434 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label435 {
			get {
				return this._Label435;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label435 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label436 {
			get {
				return this._Label436;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label436 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label437 {
			get {
				return this._Label437;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label437 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label438 {
			get {
				return this._Label438;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label438 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label439 {
			get {
				return this._Label439;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				this._Label439 = value;
			}
		}
	}
}

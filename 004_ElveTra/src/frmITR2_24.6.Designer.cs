namespace ElveTra
{
	public partial class frmITR2_24 : global::System.Windows.Forms.Form
	{
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2Sch5A 
		{
			get
			{
				return this._sprITR2Sch5A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2Sch5A = value;
			}
		}
		
		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1 
		{
			get
			{
				return this._sprITR2Sch5A_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2Sch5A_Sheet1 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.GroupBox grbCoOwnProperty 
		{
			get
			{
				return this._grbCoOwnProperty;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._grbCoOwnProperty = value;
			}
		}
		
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp 
		{
			get
			{
				return this._sprITR2CoOwnerProp;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2CoOwnerProp_Advance);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.sprITR2CoOwnerProp_MouseDown);
				if (this._sprITR2CoOwnerProp != null)
				{
					this._sprITR2CoOwnerProp.Advance -= value2;
					this._sprITR2CoOwnerProp.MouseDown -= value3;
				}
				this._sprITR2CoOwnerProp = value;
				if (this._sprITR2CoOwnerProp != null)
				{
					this._sprITR2CoOwnerProp.Advance += value2;
					this._sprITR2CoOwnerProp.MouseDown += value3;
				}
			}
		}
		
		
		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 
		{
			get
			{
				return this._sprITR2CoOwnerProp_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2CoOwnerProp_Sheet1 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTotalElgDonation 
		{
			get
			{
				return this._txtTotalElgDonation;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtTotalElgDonation_TextChanged);
				if (this._txtTotalElgDonation != null)
				{
					this._txtTotalElgDonation.TextChanged -= value2;
				}
				this._txtTotalElgDonation = value;
				if (this._txtTotalElgDonation != null)
				{
					this._txtTotalElgDonation.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtIncChargableSal 
		{
			get
			{
				return this._txtIncChargableSal;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtIncChargableSal = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label221 
		{
			get
			{
				return this._Label221;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label221 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label219 
		{
			get
			{
				return this._Label219;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label219 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label218 
		{
			get
			{
				return this._Label218;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label218 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTotalTaxRefund 
		{
			get
			{
				return this._txtTotalTaxRefund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalTaxRefund = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTaxReliefAY 
		{
			get
			{
				return this._txtTaxReliefAY;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTaxReliefAY = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboYNOutsideIndia 
		{
			get
			{
				return this._cboYNOutsideIndia;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboYNOutsideIndia = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTxReliefUS90A 
		{
			get
			{
				return this._txtTxReliefUS90A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTxReliefUS90A = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTotTaxOnFSI 
		{
			get
			{
				return this._txtTotTaxOnFSI;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotTaxOnFSI = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtSTCGAppRate 
		{
			get
			{
				return this._txtSTCGAppRate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtSTCG15Per_TextChanged);
				if (this._txtSTCGAppRate != null)
				{
					this._txtSTCGAppRate.TextChanged -= value2;
				}
				this._txtSTCGAppRate = value;
				if (this._txtSTCGAppRate != null)
				{
					this._txtSTCGAppRate.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label222 
		{
			get
			{
				return this._Label222;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label222 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtTaxPybleOnRebate 
		{
			get
			{
				return this._txtTaxPybleOnRebate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtTaxPybleOnRebate_TextChanged);
				if (this._txtTaxPybleOnRebate != null)
				{
					this._txtTaxPybleOnRebate.TextChanged -= value2;
				}
				this._txtTaxPybleOnRebate = value;
				if (this._txtTaxPybleOnRebate != null)
				{
					this._txtTaxPybleOnRebate.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtRebate87A 
		{
			get
			{
				return this._txtRebate87A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtRebate87A_TextChanged);
				if (this._txtRebate87A != null)
				{
					this._txtRebate87A.TextChanged -= value2;
				}
				this._txtRebate87A = value;
				if (this._txtRebate87A != null)
				{
					this._txtRebate87A.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label226 
		{
			get
			{
				return this._Label226;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label226 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label225 
		{
			get
			{
				return this._Label225;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label225 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtSurcharge 
		{
			get
			{
				return this._txtSurcharge;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtSurcharge_TextChanged);
				global::System.EventHandler value3 = new global::System.EventHandler(this.txtSurcharge25per_TextChanged);
				if (this._txtSurcharge != null)
				{
					this._txtSurcharge.TextChanged -= value2;
					this._txtSurcharge.TextChanged -= value3;
				}
				this._txtSurcharge = value;
				if (this._txtSurcharge != null)
				{
					this._txtSurcharge.TextChanged += value2;
					this._txtSurcharge.TextChanged += value3;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label227 
		{
			get
			{
				return this._Label227;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label227 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label232 
		{
			get
			{
				return this._Label232;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label232 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtIncChrgAtSpecialRate 
		{
			get
			{
				return this._txtIncChrgAtSpecialRate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtWinningFromLotteries_TextChanged);
				if (this._txtIncChrgAtSpecialRate != null)
				{
					this._txtIncChrgAtSpecialRate.TextChanged -= value2;
				}
				this._txtIncChrgAtSpecialRate = value;
				if (this._txtIncChrgAtSpecialRate != null)
				{
					this._txtIncChrgAtSpecialRate.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtWinningFromLotteries 
		{
			get
			{
				return this._txtWinningFromLotteries;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtWinningFromLotteries_TextChanged);
				if (this._txtWinningFromLotteries != null)
				{
					this._txtWinningFromLotteries.TextChanged -= value2;
				}
				this._txtWinningFromLotteries = value;
				if (this._txtWinningFromLotteries != null)
				{
					this._txtWinningFromLotteries.TextChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label233 
		{
			get
			{
				return this._Label233;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label233 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TabPage TabPage15 
		{
			get
			{
				return this._TabPage15;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage15 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TabPage TabPage16 
		{
			get
			{
				return this._TabPage16;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage16 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label lblFillFrom 
		{
			get
			{
				return this._lblFillFrom;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._lblFillFrom = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TabPage TabPage1 
		{
			get
			{
				return this._TabPage1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage1 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboCountry 
		{
			get
			{
				return this._cboCountry;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboCountry = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtEmail2 
		{
			get
			{
				return this._txtEmail2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtEmail2 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboCivilCode 
		{
			get
			{
				return this._cboCivilCode;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboCivilCode = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label33 
		{
			get
			{
				return this._Label33;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label33 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label192 
		{
			get
			{
				return this._Label192;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label192 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox mskReprPAN 
		{
			get
			{
				return this._mskReprPAN;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._mskReprPAN = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtReprAddress 
		{
			get
			{
				return this._txtReprAddress;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtReprAddress = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label191 
		{
			get
			{
				return this._Label191;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label191 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtReprName 
		{
			get
			{
				return this._txtReprName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtReprName = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label32 
		{
			get
			{
				return this._Label32;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label32 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label190 
		{
			get
			{
				return this._Label190;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label190 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label31 
		{
			get
			{
				return this._Label31;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label31 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboReturnCode 
		{
			get
			{
				return this._cboReturnCode;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboReturnCode = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label30 
		{
			get
			{
				return this._Label30;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label30 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label29 
		{
			get
			{
				return this._Label29;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label29 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label166 
		{
			get
			{
				return this._Label166;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label166 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label28 
		{
			get
			{
				return this._Label28;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label28 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label1 
		{
			get
			{
				return this._Label1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.Label1_Click);
				if (this._Label1 != null)
				{
					this._Label1.Click -= value2;
				}
				this._Label1 = value;
				if (this._Label1 != null)
				{
					this._Label1.Click += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtFirstName 
		{
			get
			{
				return this._txtFirstName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtFirstName_MouseEnter);
				if (this._txtFirstName != null)
				{
					this._txtFirstName.MouseEnter -= value2;
				}
				this._txtFirstName = value;
				if (this._txtFirstName != null)
				{
					this._txtFirstName.MouseEnter += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label4 
		{
			get
			{
				return this._Label4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label4 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtMobileNo2 
		{
			get
			{
				return this._txtMobileNo2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtMobileNo2 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label5 
		{
			get
			{
				return this._Label5;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label5 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.MaskedTextBox mskDOB 
		{
			get
			{
				return this._mskDOB;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._mskDOB = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtMiddleName 
		{
			get
			{
				return this._txtMiddleName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtMiddleName_MouseEnter);
				if (this._txtMiddleName != null)
				{
					this._txtMiddleName.MouseEnter -= value2;
				}
				this._txtMiddleName = value;
				if (this._txtMiddleName != null)
				{
					this._txtMiddleName.MouseEnter += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtLastName 
		{
			get
			{
				return this._txtLastName;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.txtLastName_MouseEnter);
				if (this._txtLastName != null)
				{
					this._txtLastName.MouseEnter -= value2;
				}
				this._txtLastName = value;
				if (this._txtLastName != null)
				{
					this._txtLastName.MouseEnter += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label7 
		{
			get
			{
				return this._Label7;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label7 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboStatus 
		{
			get
			{
				return this._cboStatus;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboStatus = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.ComboBox cboResStatus 
		{
			get
			{
				return this._cboResStatus;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(this.cboResStatus_SelectedIndexChanged);
				if (this._cboResStatus != null)
				{
					this._cboResStatus.SelectedIndexChanged -= value2;
				}
				this._cboResStatus = value;
				if (this._cboResStatus != null)
				{
					this._cboResStatus.SelectedIndexChanged += value2;
				}
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label8 
		{
			get
			{
				return this._Label8;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label8 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label27 
		{
			get
			{
				return this._Label27;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label27 = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.TextBox txtPAN 
		{
			get
			{
				return this._txtPAN;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtPAN = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.MaskedTextBox mskRetDate 
		{
			get
			{
				return this._mskRetDate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._mskRetDate = value;
			}
		}
		
		internal virtual global::System.Windows.Forms.Label Label9 
		{
			get
			{
				return this._Label9;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label9 = value;
			}
		}
	}
}

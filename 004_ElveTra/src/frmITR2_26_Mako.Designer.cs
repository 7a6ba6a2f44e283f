namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG2
		{
			get
			{
				return this._sprSTCG2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSTCG2_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSTCG2_Change);
				System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(this.sprSTCG2_MouseDown);
				FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSTCG2_ComboCloseUp);
				if (this._sprSTCG2 != null)
				{
					this._sprSTCG2.Advance -= value2;
					this._sprSTCG2.Change -= value3;
					this._sprSTCG2.MouseDown -= value4;
					this._sprSTCG2.ComboCloseUp -= value5;
				}
				this._sprSTCG2 = value;
				if (this._sprSTCG2 != null)
				{
					this._sprSTCG2.Advance += value2;
					this._sprSTCG2.Change += value3;
					this._sprSTCG2.MouseDown += value4;
					this._sprSTCG2.ComboCloseUp += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct7
		{
			get
			{
				return this._sprDeduct7;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(this.sprDeduct7_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDeduct7_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDeduct7_Change);
				if (this._sprDeduct7 != null)
				{
					this._sprDeduct7.MouseDown -= value2;
					this._sprDeduct7.Advance -= value3;
					this._sprDeduct7.Change -= value4;
				}
				this._sprDeduct7 = value;
				if (this._sprDeduct7 != null)
				{
					this._sprDeduct7.MouseDown += value2;
					this._sprDeduct7.Advance += value3;
					this._sprDeduct7.Change += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct8
		{
			get
			{
				return this._sprDeduct8;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprDeduct8_ComboCloseUp);
				System.Windows.Forms.MouseEventHandler value3 = new System.Windows.Forms.MouseEventHandler(this.sprDeduct8_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler value4 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDeduct8_Change);
				FarPoint.Win.Spread.AdvanceEventHandler value5 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDeduct8_Advance);
				if (this._sprDeduct8 != null)
				{
					this._sprDeduct8.ComboCloseUp -= value2;
					this._sprDeduct8.MouseDown -= value3;
					this._sprDeduct8.Change -= value4;
					this._sprDeduct8.Advance -= value5;
				}
				this._sprDeduct8 = value;
				if (this._sprDeduct8 != null)
				{
					this._sprDeduct8.ComboCloseUp += value2;
					this._sprDeduct8.MouseDown += value3;
					this._sprDeduct8.Change += value4;
					this._sprDeduct8.Advance += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get
			{
				return this._sprTenantDetails;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(this.sprTenantDetails_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTenantDetails_Advance);
				if (this._sprTenantDetails != null)
				{
					this._sprTenantDetails.MouseDown -= value2;
					this._sprTenantDetails.Advance -= value3;
				}
				this._sprTenantDetails = value;
				if (this._sprTenantDetails != null)
				{
					this._sprTenantDetails.MouseDown += value2;
					this._sprTenantDetails.Advance += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return this._sprITR2SchFAG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprITR2SchFAG_ComboCloseUp);
				System.EventHandler value3 = new System.EventHandler(this.sprITR2SchFAG_Enter);
				System.EventHandler value4 = new System.EventHandler(this.sprITR2SchFAG_Leave);
				System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(this.sprITR2SchFAG_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler value6 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprITR2SchFAG_Advance);
				if (this._sprITR2SchFAG != null)
				{
					this._sprITR2SchFAG.ComboCloseUp -= value2;
					this._sprITR2SchFAG.Enter -= value3;
					this._sprITR2SchFAG.Leave -= value4;
					this._sprITR2SchFAG.MouseDown -= value5;
					this._sprITR2SchFAG.Advance -= value6;
				}
				this._sprITR2SchFAG = value;
				if (this._sprITR2SchFAG != null)
				{
					this._sprITR2SchFAG.ComboCloseUp += value2;
					this._sprITR2SchFAG.Enter += value3;
					this._sprITR2SchFAG.Leave += value4;
					this._sprITR2SchFAG.MouseDown += value5;
					this._sprITR2SchFAG.Advance += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get
			{
				return this._sprSTCG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSTCG_ButtonClicked);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSTCG_Change);
				System.EventHandler value4 = new System.EventHandler(this.sprSTCG_MouseEnter);
				if (this._sprSTCG != null)
				{
					this._sprSTCG.ButtonClicked -= value2;
					this._sprSTCG.Change -= value3;
					this._sprSTCG.MouseEnter -= value4;
				}
				this._sprSTCG = value;
				if (this._sprSTCG != null)
				{
					this._sprSTCG.ButtonClicked += value2;
					this._sprSTCG.Change += value3;
					this._sprSTCG.MouseEnter += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
		{
			get
			{
				return this._sprLTCG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprLTCG_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
				System.EventHandler value4 = new System.EventHandler(this.sprLTCG_MouseEnter);
				if (this._sprLTCG != null)
				{
					this._sprLTCG.Change -= value2;
					this._sprLTCG.ButtonClicked -= value3;
					this._sprLTCG.MouseEnter -= value4;
				}
				this._sprLTCG = value;
				if (this._sprLTCG != null)
				{
					this._sprLTCG.Change += value2;
					this._sprLTCG.ButtonClicked += value3;
					this._sprLTCG.MouseEnter += value4;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnSTCG1
		{
			get
			{
				return this._btnSTCG1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.btnSTCG1_Click);
				if (this._btnSTCG1 != null)
				{
					this._btnSTCG1.Click -= value2;
				}
				this._btnSTCG1 = value;
				if (this._btnSTCG1 != null)
				{
					this._btnSTCG1.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG1
		{
			get
			{
				return this._sprSTCG1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSTCG1_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSTCG1_Change);
				System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(this.sprSTCG1_MouseDown);
				if (this._sprSTCG1 != null)
				{
					this._sprSTCG1.Advance -= value2;
					this._sprSTCG1.Change -= value3;
					this._sprSTCG1.MouseDown -= value4;
				}
				this._sprSTCG1 = value;
				if (this._sprSTCG1 != null)
				{
					this._sprSTCG1.Advance += value2;
					this._sprSTCG1.Change += value3;
					this._sprSTCG1.MouseDown += value4;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnSTCG2
		{
			get
			{
				return this._btnSTCG2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.btnSTCG2_Click);
				if (this._btnSTCG2 != null)
				{
					this._btnSTCG2.Click -= value2;
				}
				this._btnSTCG2 = value;
				if (this._btnSTCG2 != null)
				{
					this._btnSTCG2.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnLTCG7
		{
			get
			{
				return this._btnLTCG7;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.btnLTCG7_Click);
				if (this._btnLTCG7 != null)
				{
					this._btnLTCG7.Click -= value2;
				}
				this._btnLTCG7 = value;
				if (this._btnLTCG7 != null)
				{
					this._btnLTCG7.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnLTCG8
		{
			get
			{
				return this._btnLTCG8;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.btnLTCG8_Click);
				if (this._btnLTCG8 != null)
				{
					this._btnLTCG8.Click -= value2;
				}
				this._btnLTCG8 = value;
				if (this._btnLTCG8 != null)
				{
					this._btnLTCG8.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnTenantDetails
		{
			get
			{
				return this._btnTenantDetails;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.btnTenantDetails_Click);
				if (this._btnTenantDetails != null)
				{
					this._btnTenantDetails.Click -= value2;
				}
				this._btnTenantDetails = value;
				if (this._btnTenantDetails != null)
				{
					this._btnTenantDetails.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return this._sprHouseProperty;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprHouseProperty_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprHouseProperty_Change);
				System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(this.sprHouseProperty_MouseDown);
				if (this._sprHouseProperty != null)
				{
					this._sprHouseProperty.Advance -= value2;
					this._sprHouseProperty.Change -= value3;
					this._sprHouseProperty.MouseDown -= value4;
				}
				this._sprHouseProperty = value;
				if (this._sprHouseProperty != null)
				{
					this._sprHouseProperty.Advance += value2;
					this._sprHouseProperty.Change += value3;
					this._sprHouseProperty.MouseDown += value4;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDeductionAllowable
		{
			get
			{
				return this._txtTotalDeductionAllowable;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.txtTotalDeductionAllowable_TextChanged);
				if (this._txtTotalDeductionAllowable != null)
				{
					this._txtTotalDeductionAllowable.TextChanged -= value2;
				}
				this._txtTotalDeductionAllowable = value;
				if (this._txtTotalDeductionAllowable != null)
				{
					this._txtTotalDeductionAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return this._mnuInsertRow;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.mnuInsertRow_Click);
				if (this._mnuInsertRow != null)
				{
					this._mnuInsertRow.Click -= value2;
				}
				this._mnuInsertRow = value;
				if (this._mnuInsertRow != null)
				{
					this._mnuInsertRow.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return this._mnuDeleteRow;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.mnuDeleteRow_Click);
				if (this._mnuDeleteRow != null)
				{
					this._mnuDeleteRow.Click -= value2;
				}
				this._mnuDeleteRow = value;
				if (this._mnuDeleteRow != null)
				{
					this._mnuDeleteRow.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
		{
			get
			{
				return this._mnuPreview;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.mnuPreview_Click);
				if (this._mnuPreview != null)
				{
					this._mnuPreview.Click -= value2;
				}
				this._mnuPreview = value;
				if (this._mnuPreview != null)
				{
					this._mnuPreview.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
		{
			get
			{
				return this._mnuPrint;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.mnuPrint_Click);
				if (this._mnuPrint != null)
				{
					this._mnuPrint.Click -= value2;
				}
				this._mnuPrint = value;
				if (this._mnuPrint != null)
				{
					this._mnuPrint.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label112
		{
			get
			{
				return this._Label112;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = new System.EventHandler(this.Label112_Click);
				if (this._Label112 != null)
				{
					this._Label112.Click -= value2;
				}
				this._Label112 = value;
				if (this._Label112 != null)
				{
					this._Label112.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return this._sprPTI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprPTI_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprPTI_Change);
				System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(this.sprPTI_MouseDown);
				if (this._sprPTI != null)
				{
					this._sprPTI.Advance -= value2;
					this._sprPTI.Change -= value3;
					this._sprPTI.MouseDown -= value4;
				}
				this._sprPTI = value;
				if (this._sprPTI != null)
				{
					this._sprPTI.Advance += value2;
					this._sprPTI.Change += value3;
					this._sprPTI.MouseDown += value4;
				}
			}
		}
	}
}

namespace ElveTra
{
	public partial class frmITR2U_24
	{
		internal virtual global::System.Windows.Forms.Label Label398
		{
			get
			{
				return this._Label398;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label398 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label399
		{
			get
			{
				return this._Label399;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label399 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label401
		{
			get
			{
				return this._Label401;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label401 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label402
		{
			get
			{
				return this._Label402;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label402 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label403
		{
			get
			{
				return this._Label403;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label403 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label404
		{
			get
			{
				return this._Label404;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label404 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label405
		{
			get
			{
				return this._Label405;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label405 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label407
		{
			get
			{
				return this._Label407;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label407 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBalance115AD
		{
			get
			{
				return this._txtBalance115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtBalance115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
		{
			get
			{
				return this._txtCostAcqWithoutIndx115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtCostAcqWithoutIndx115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost115AD
		{
			get
			{
				return this._txtAcquisitionCost115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtAcquisitionCost115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
		{
			get
			{
				return this._txtLTCGBeforelowerB1B2115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtLTCGBeforelowerB1B2115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
		{
			get
			{
				return this._txtFairMktValueCapAst115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtFairMktValueCapAst115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMV115AD
		{
			get
			{
				return this._txtFMV115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtFMV115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
		{
			get
			{
				return this._txtExpExclCnctTransfer115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtExpExclCnctTransfer115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDeductions115AD
		{
			get
			{
				return this._txtDeductions115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtDeductions115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSaleValue115AD
		{
			get
			{
				return this._txtSaleValue115AD;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtSaleValue115AD = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label408
		{
			get
			{
				return this._Label408;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label408 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label409
		{
			get
			{
				return this._Label409;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label409 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboUnlisted
		{
			get
			{
				return this._cboUnlisted;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboUnlisted = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboDirector
		{
			get
			{
				return this._cboDirector;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboDirector = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboElectric
		{
			get
			{
				return this._cboElectric;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboElectric = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboTravelExpenses
		{
			get
			{
				return this._cboTravelExpenses;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboTravelExpenses = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboDiposited1Crore
		{
			get
			{
				return this._cboDiposited1Crore;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboDiposited1Crore = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtElectric
		{
			get
			{
				return this._txtElectric;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtElectric = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTravelExpenses
		{
			get
			{
				return this._txtTravelExpenses;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTravelExpenses = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDiposited1Crore
		{
			get
			{
				return this._txtDiposited1Crore;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtDiposited1Crore = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label410
		{
			get
			{
				return this._Label410;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label410 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label411
		{
			get
			{
				return this._Label411;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label411 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label412
		{
			get
			{
				return this._Label412;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label412 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label413
		{
			get
			{
				return this._Label413;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label413 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSevenProvo
		{
			get
			{
				return this._cboSevenProvo;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboSevenProvo_SelectedIndexChanged);
				global::System.Windows.Forms.ComboBox comboBox = this._cboSevenProvo;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= eventHandler;
				}
				this._cboSevenProvo = value;
				comboBox = this._cboSevenProvo;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label414
		{
			get
			{
				return this._Label414;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label414 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label415
		{
			get
			{
				return this._Label415;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label415 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNoticeNumber
		{
			get
			{
				return this._txtNoticeNumber;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtNoticeNumber = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtReprAadhar
		{
			get
			{
				return this._txtReprAadhar;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtReprAadhar = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label429
		{
			get
			{
				return this._Label429;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label429 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboRep
		{
			get
			{
				return this._cboRep;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboRep = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label322
		{
			get
			{
				return this._Label322;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label322 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMV112A
		{
			get
			{
				return this._txtFMV112A;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtFMV112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label397
		{
			get
			{
				return this._Label397;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label397 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80EEBAllowable
		{
			get
			{
				return this._txt80EEBAllowable;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txt80EEBAllowable = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80EEBAmt
		{
			get
			{
				return this._txt80EEBAmt;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txt80EEBAmt = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label335
		{
			get
			{
				return this._Label335;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label335 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80EEAAllowable
		{
			get
			{
				return this._txt80EEAAllowable;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txt80EEAAllowable = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80EEAAmt
		{
			get
			{
				return this._txt80EEAAmt;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txt80EEAAmt = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label334
		{
			get
			{
				return this._Label334;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label334 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtParentsSeniorCitizen
		{
			get
			{
				return this._txtParentsSeniorCitizen;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSelfAndFamily_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtParentsSeniorCitizen;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtParentsSeniorCitizen = value;
				textBox = this._txtParentsSeniorCitizen;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtParents
		{
			get
			{
				return this._txtParents;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSelfAndFamily_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtParents;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtParents = value;
				textBox = this._txtParents;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
		{
			get
			{
				return this._txtSelfAndFamilySeniorCitizen;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSelfAndFamily_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtSelfAndFamilySeniorCitizen;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtSelfAndFamilySeniorCitizen = value;
				textBox = this._txtSelfAndFamilySeniorCitizen;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamily
		{
			get
			{
				return this._txtSelfAndFamily;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtSelfAndFamily_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtSelfAndFamily;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtSelfAndFamily = value;
				textBox = this._txtSelfAndFamily;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
		{
			get
			{
				return this._cboParentsSeniorCitizenFlag;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboParentsSeniorCitizenFlag_SelectedIndexChanged);
				global::System.Windows.Forms.ComboBox comboBox = this._cboParentsSeniorCitizenFlag;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= eventHandler;
				}
				this._cboParentsSeniorCitizenFlag = value;
				comboBox = this._cboParentsSeniorCitizenFlag;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSeniorCitizenFlag
		{
			get
			{
				return this._cboSeniorCitizenFlag;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.cboSeniorCitizenFlag_SelectedIndexChanged);
				global::System.Windows.Forms.ComboBox comboBox = this._cboSeniorCitizenFlag;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= eventHandler;
				}
				this._cboSeniorCitizenFlag = value;
				comboBox = this._cboSeniorCitizenFlag;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtEligibleAmountOfDedn
		{
			get
			{
				return this._txtEligibleAmountOfDedn;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtEligibleAmountOfDedn_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtEligibleAmountOfDedn;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtEligibleAmountOfDedn = value;
				textBox = this._txtEligibleAmountOfDedn;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label336
		{
			get
			{
				return this._Label336;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label336 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
		{
			get
			{
				return this._txtMedicalExpParentsSrCtzn;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtMedicalExpParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtMedicalExpParentsSrCtzn = value;
				textBox = this._txtMedicalExpParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
		{
			get
			{
				return this._txtPrevHlthChckUpParentsSrCtzn;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtPrevHlthChckUpParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtPrevHlthChckUpParentsSrCtzn = value;
				textBox = this._txtPrevHlthChckUpParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
		{
			get
			{
				return this._txtHlthInsPremParentsSrCtzn;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtHlthInsPremParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtHlthInsPremParentsSrCtzn = value;
				textBox = this._txtHlthInsPremParentsSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParents
		{
			get
			{
				return this._txtPrevHlthChckUpParents;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremParents_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtPrevHlthChckUpParents;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtPrevHlthChckUpParents = value;
				textBox = this._txtPrevHlthChckUpParents;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParents
		{
			get
			{
				return this._txtHlthInsPremParents;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremParents_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtHlthInsPremParents;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtHlthInsPremParents = value;
				textBox = this._txtHlthInsPremParents;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
		{
			get
			{
				return this._txtMedicalExpSlfFamSrCtzn;
			}
			
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = new global::System.EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtMedicalExpSlfFamSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				this._txtMedicalExpSlfFamSrCtzn = value;
				textBox = this._txtMedicalExpSlfFamSrCtzn;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}
	}
}

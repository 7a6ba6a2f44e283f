namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTISI
		{
			get
			{
				return _sprOSPTISI;
			}
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOSPTISI_Change);
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprOSPTISI_Advance);
				System.EventHandler enterHandler = new System.EventHandler(this.sprOSPTISI_Enter);
				System.EventHandler leaveHandler = new System.EventHandler(this.sprOSPTISI_Leave);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.sprOSPTISI_MouseDown);
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change -= changeHandler;
					_sprOSPTISI.Advance -= advanceHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).Enter -= enterHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).Leave -= leaveHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).MouseDown -= mouseDownHandler;
				}
				_sprOSPTISI = value;
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change += changeHandler;
					_sprOSPTISI.Advance += advanceHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).Enter += enterHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).Leave += leaveHandler;
					((System.Windows.Forms.Control) _sprOSPTISI).MouseDown += mouseDownHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTISI_Sheet1
		{
			get
			{
				return _sprOSPTISI_Sheet1;
			}
			set
			{
				_sprOSPTISI_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtWinningonlinegame
		{
			get
			{
				return _txtWinningonlinegame;
			}
			set
			{
				System.EventHandler textChangedHandler = new System.EventHandler(this.txtWinningFromLotteries_TextChanged);
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged -= textChangedHandler;
				}
				_txtWinningonlinegame = value;
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged += textChangedHandler;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label472
		{
			get
			{
				return _Label472;
			}
			set
			{
				_Label472 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			set
			{
				_txt80GGCOther = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			set
			{
				_txt80GGCCash = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			set
			{
				_txt80GGCTotal = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label473
		{
			get
			{
				return _Label473;
			}
			set
			{
				_Label473 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get
			{
				return _spr80GGC;
			}
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GGC_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GGC_Change);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.spr80GGC_MouseDown);
				System.EventHandler leaveHandler = new System.EventHandler(this.spr80GGC_Leave);
				System.EventHandler enterHandler = new System.EventHandler(this.spr80GGC_Enter);
				if (_spr80GGC != null)
				{
					_spr80GGC.Advance -= advanceHandler;
					_spr80GGC.Change -= changeHandler;
					((System.Windows.Forms.Control) _spr80GGC).MouseDown -= mouseDownHandler;
					((System.Windows.Forms.Control) _spr80GGC).Leave -= leaveHandler;
					((System.Windows.Forms.Control) _spr80GGC).Enter -= enterHandler;
				}
				_spr80GGC = value;
				if (_spr80GGC != null)
				{
					_spr80GGC.Advance += advanceHandler;
					_spr80GGC.Change += changeHandler;
					((System.Windows.Forms.Control) _spr80GGC).MouseDown += mouseDownHandler;
					((System.Windows.Forms.Control) _spr80GGC).Leave += leaveHandler;
					((System.Windows.Forms.Control) _spr80GGC).Enter += enterHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label474
		{
			get
			{
				return _Label474;
			}
			set
			{
				_Label474 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread spr80DD
		{
			get
			{
				return _spr80DD;
			}
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DD_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.spr80DD_MouseDown);
				if (_spr80DD != null)
				{
					_spr80DD.Advance -= advanceHandler;
					((System.Windows.Forms.Control) _spr80DD).MouseDown -= mouseDownHandler;
				}
				_spr80DD = value;
				if (_spr80DD != null)
				{
					_spr80DD.Advance += advanceHandler;
					((System.Windows.Forms.Control) _spr80DD).MouseDown += mouseDownHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
		{
			get
			{
				return _spr80DD_Sheet1;
			}
			set
			{
				_spr80DD_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox TextBox3
		{
			get
			{
				return _TextBox3;
			}
			set
			{
				_TextBox3 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label64
		{
			get
			{
				return _Label64;
			}
			set
			{
				_Label64 = value;
			}
		}
		
		internal virtual System.Windows.Forms.PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			set
			{
				System.EventHandler clickHandler = new System.EventHandler(this.piclocknewregime_Click);
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click -= clickHandler;
				}
				_piclocknewregime = value;
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click += clickHandler;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtDPIITRegNo
		{
			get
			{
				return _txtDPIITRegNo;
			}
			set
			{
				_txtDPIITRegNo = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label475
		{
			get
			{
				return _Label475;
			}
			set
			{
				_Label475 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtPanofStartUp
		{
			get
			{
				return _txtPanofStartUp;
			}
			set
			{
				_txtPanofStartUp = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label476
		{
			get
			{
				return _Label476;
			}
			set
			{
				_Label476 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRDueDate
		{
			get
			{
				return _cboITRDueDate;
			}
			set
			{
				_cboITRDueDate = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label477
		{
			get
			{
				return _Label477;
			}
			set
			{
				_Label477 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label480
		{
			get
			{
				return _Label480;
			}
			set
			{
				_Label480 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread spr80U
		{
			get
			{
				return _spr80U;
			}
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80U_Advance);
				System.EventHandler leaveHandler = new System.EventHandler(this.spr80U_Leave);
				System.EventHandler enterHandler = new System.EventHandler(this.spr80U_Enter);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.spr80U_MouseDown);
				if (_spr80U != null)
				{
					_spr80U.Advance -= advanceHandler;
					((System.Windows.Forms.Control) _spr80U).Leave -= leaveHandler;
					((System.Windows.Forms.Control) _spr80U).Enter -= enterHandler;
					((System.Windows.Forms.Control) _spr80U).MouseDown -= mouseDownHandler;
				}
				_spr80U = value;
				if (_spr80U != null)
				{
					_spr80U.Advance += advanceHandler;
					((System.Windows.Forms.Control) _spr80U).Leave += leaveHandler;
					((System.Windows.Forms.Control) _spr80U).Enter += enterHandler;
					((System.Windows.Forms.Control) _spr80U).MouseDown += mouseDownHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
		{
			get
			{
				return _spr80U_Sheet1;
			}
			set
			{
				_spr80U_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.CheckBox chkprintdate
		{
			get
			{
				return _chkprintdate;
			}
			set
			{
				_chkprintdate = value;
			}
		}
		
		internal virtual System.Windows.Forms.CheckBox ChkuploadITR
		{
			get
			{
				return _ChkuploadITR;
			}
			set
			{
				System.EventHandler checkedChangedHandler = new System.EventHandler(this.ChkuploadITR_CheckedChanged);
				if (_ChkuploadITR != null)
				{
					_ChkuploadITR.CheckedChanged -= checkedChangedHandler;
				}
				_ChkuploadITR = value;
				if (_ChkuploadITR != null)
				{
					_ChkuploadITR.CheckedChanged += checkedChangedHandler;
				}
			}
		}
		
		internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
		{
			get
			{
				return _chkEditGCSetoff;
			}
			set
			{
				_chkEditGCSetoff = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage25
		{
			get
			{
				return _TabPage25;
			}
			set
			{
				_TabPage25 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage26
		{
			get
			{
				return _TabPage26;
			}
			set
			{
				_TabPage26 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label2
		{
			get
			{
				return _Label2;
			}
			set
			{
				_Label2 = value;
			}
		}
		
		internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
		{
			get
			{
				return _mskITRUpan;
			}
			set
			{
				_mskITRUpan = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label478
		{
			get
			{
				return _Label478;
			}
			set
			{
				_Label478 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUITRType
		{
			get
			{
				return _cboITRUITRType;
			}
			set
			{
				_cboITRUITRType = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
		{
			get
			{
				return _sprITRUReturn;
			}
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprReturn_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.sprITRUReturn_MouseDown);
				if (_sprITRUReturn != null)
				{
					_sprITRUReturn.Advance -= advanceHandler;
					((System.Windows.Forms.Control) _sprITRUReturn).MouseDown -= mouseDownHandler;
				}
				_sprITRUReturn = value;
				if (_sprITRUReturn != null)
				{
					_sprITRUReturn.Advance += advanceHandler;
					((System.Windows.Forms.Control) _sprITRUReturn).MouseDown += mouseDownHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
		{
			get
			{
				return _sprITRUReturn_Sheet1;
			}
			set
			{
				_sprITRUReturn_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
		{
			get
			{
				return _cboITRUTaxReturn;
			}
			set
			{
				_cboITRUTaxReturn = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
		{
			get
			{
				return _sprITRUReasons;
			}
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprReasons_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.sprITRUReasons_MouseDown);
				if (_sprITRUReasons != null)
				{
					_sprITRUReasons.Advance -= advanceHandler;
					((System.Windows.Forms.Control) _sprITRUReasons).MouseDown -= mouseDownHandler;
				}
				_sprITRUReasons = value;
				if (_sprITRUReasons != null)
				{
					_sprITRUReasons.Advance += advanceHandler;
					((System.Windows.Forms.Control) _sprITRUReasons).MouseDown += mouseDownHandler;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
		{
			get
			{
				return _sprITRUReasons_Sheet1;
			}
			set
			{
				_sprITRUReasons_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
		{
			get
			{
				return _cboITRUTaxcredit;
			}
			set
			{
				_cboITRUTaxcredit = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label479
		{
			get
			{
				return _Label479;
			}
			set
			{
				_Label479 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
		{
			get
			{
				return _cboITRUAssyr;
			}
			set
			{
				System.EventHandler selectedIndexChangedHandler = new System.EventHandler(this.cboITRUAssyr_SelectedIndexChanged);
				if (_cboITRUAssyr != null)
				{
					_cboITRUAssyr.SelectedIndexChanged -= selectedIndexChangedHandler;
				}
				_cboITRUAssyr = value;
				if (_cboITRUAssyr != null)
				{
					_cboITRUAssyr.SelectedIndexChanged += selectedIndexChangedHandler;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label481
		{
			get
			{
				return _Label481;
			}
			set
			{
				_Label481 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label482
		{
			get
			{
				return _Label482;
			}
			set
			{
				_Label482 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUField139
		{
			get
			{
				return _cboITRUField139;
			}
			set
			{
				_cboITRUField139 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label483
		{
			get
			{
				return _Label483;
			}
			set
			{
				_Label483 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName
		{
			get
			{
				return _txtITRUAssesseeName;
			}
			set
			{
				_txtITRUAssesseeName = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label484
		{
			get
			{
				return _Label484;
			}
			set
			{
				_Label484 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label485
		{
			get
			{
				return _Label485;
			}
			set
			{
				_Label485 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label486
		{
			get
			{
				return _Label486;
			}
			set
			{
				_Label486 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label487
		{
			get
			{
				return _Label487;
			}
			set
			{
				_Label487 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc
		{
			get
			{
				return _cboITRUpdatingInc;
			}
			set
			{
				_cboITRUpdatingInc = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label488
		{
			get
			{
				return _Label488;
			}
			set
			{
				_Label488 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboITRUfill139
		{
			get
			{
				return _cboITRUfill139;
			}
			set
			{
				_cboITRUfill139 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label489
		{
			get
			{
				return _Label489;
			}
			set
			{
				_Label489 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label490
		{
			get
			{
				return _Label490;
			}
			set
			{
				_Label490 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId
		{
			get
			{
				return _txtITRUAdhaarId;
			}
			set
			{
				_txtITRUAdhaarId = value;
			}
		}
	}
}

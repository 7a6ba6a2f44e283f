namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label479 { get { return _Label479; } set { _Label479 = value; } }
		internal virtual System.Windows.Forms.Label Label486 { get { return _Label486; } set { _Label486 = value; } }
		internal virtual System.Windows.Forms.TextBox txtActRegsRequired { get { return _txtActRegsRequired; } set { _txtActRegsRequired = value; } }
		internal virtual System.Windows.Forms.Label Label485 { get { return _Label485; } set { _Label485 = value; } }
		internal virtual System.Windows.Forms.Label Label481 { get { return _Label481; } set { _Label481 = value; } }
		internal virtual System.Windows.Forms.Label Label480 { get { return _Label480; } set { _Label480 = value; } }
		internal virtual System.Windows.Forms.TextBox txtRegNo { get { return _txtRegNo; } set { _txtRegNo = value; } }
		internal virtual System.Windows.Forms.MaskedTextBox mskDateOfReg { get { return _mskDateOfReg; } set { _mskDateOfReg = value; } }
		internal virtual System.Windows.Forms.CheckBox chkprintdate { get { return _chkprintdate; } set { _chkprintdate = value; } }
		internal virtual System.Windows.Forms.CheckBox ChkuploadITR { get { return _ChkuploadITR; } set { _ChkuploadITR = value; } }
		internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails { get { return _spr115TDPaymentDetails; } set { _spr115TDPaymentDetails = value; } }
		internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1 { get { return _spr115TDPaymentDetails_Sheet1; } set { _spr115TDPaymentDetails_Sheet1 = value; } }
		internal virtual System.Windows.Forms.Label Label487 { get { return _Label487; } set { _Label487 = value; } }
		internal virtual System.Windows.Forms.Label Label490 { get { return _Label490; } set { _Label490 = value; } }
		internal virtual System.Windows.Forms.Label Label489 { get { return _Label489; } set { _Label489 = value; } }
		internal virtual System.Windows.Forms.Label Label488 { get { return _Label488; } set { _Label488 = value; } }
		internal virtual System.Windows.Forms.Label Label63 { get { return _Label63; } set { _Label63 = value; } }
		internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff { get { return _chkEditGCSetoff; } set { _chkEditGCSetoff = value; } }
		internal virtual System.Windows.Forms.TabPage TabPage36 { get { return _TabPage36; } set { _TabPage36 = value; } }
		internal virtual System.Windows.Forms.TabPage TabPage37 { get { return _TabPage37; } set { _TabPage37 = value; } }
		internal virtual System.Windows.Forms.Label Label554 { get { return _Label554; } set { _Label554 = value; } }
		internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan { get { return _mskITRUpan; } set { _mskITRUpan = value; } }
		internal virtual System.Windows.Forms.Label Label555 { get { return _Label555; } set { _Label555 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUITRType { get { return _cboITRUITRType; } set { _cboITRUITRType = value; } }

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
		{
			get
			{
				return _sprITRUReturn;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprReturn_Advance);
				if (_sprITRUReturn != null)
				{
					_sprITRUReturn.Advance -= value_Advance;
				}

				_sprITRUReturn = value;
				if (_sprITRUReturn != null)
				{
					_sprITRUReturn.Advance += value_Advance;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1 { get { return _sprITRUReturn_Sheet1; } set { _sprITRUReturn_Sheet1 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn { get { return _cboITRUTaxReturn; } set { _cboITRUTaxReturn = value; } }

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
		{
			get
			{
				return _sprITRUReasons;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprReasons_Advance);
				if (_sprITRUReasons != null)
				{
					_sprITRUReasons.Advance -= value_Advance;
				}

				_sprITRUReasons = value;
				if (_sprITRUReasons != null)
				{
					_sprITRUReasons.Advance += value_Advance;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1 { get { return _sprITRUReasons_Sheet1; } set { _sprITRUReasons_Sheet1 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit { get { return _cboITRUTaxcredit; } set { _cboITRUTaxcredit = value; } }
		internal virtual System.Windows.Forms.Label Label556 { get { return _Label556; } set { _Label556 = value; } }

		internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
		{
			get
			{
				return _cboITRUAssyr;
			}

			set
			{
				var value_SelectedIndexChanged = new System.EventHandler(this.cboITRUAssyr_SelectedIndexChanged);
				if (_cboITRUAssyr != null)
				{
					_cboITRUAssyr.SelectedIndexChanged -= value_SelectedIndexChanged;
				}

				_cboITRUAssyr = value;
				if (_cboITRUAssyr != null)
				{
					_cboITRUAssyr.SelectedIndexChanged += value_SelectedIndexChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label557 { get { return _Label557; } set { _Label557 = value; } }
		internal virtual System.Windows.Forms.Label Label558 { get { return _Label558; } set { _Label558 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUField139 { get { return _cboITRUField139; } set { _cboITRUField139 = value; } }
		internal virtual System.Windows.Forms.Label Label559 { get { return _Label559; } set { _Label559 = value; } }
		internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName { get { return _txtITRUAssesseeName; } set { _txtITRUAssesseeName = value; } }
		internal virtual System.Windows.Forms.Label Label560 { get { return _Label560; } set { _Label560 = value; } }
		internal virtual System.Windows.Forms.Label Label561 { get { return _Label561; } set { _Label561 = value; } }
		internal virtual System.Windows.Forms.Label Label562 { get { return _Label562; } set { _Label562 = value; } }
		internal virtual System.Windows.Forms.Label Label563 { get { return _Label563; } set { _Label563 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc { get { return _cboITRUpdatingInc; } set { _cboITRUpdatingInc = value; } }
		internal virtual System.Windows.Forms.Label Label564 { get { return _Label564; } set { _Label564 = value; } }
		internal virtual System.Windows.Forms.ComboBox cboITRUfill139 { get { return _cboITRUfill139; } set { _cboITRUfill139 = value; } }
		internal virtual System.Windows.Forms.Label Label565 { get { return _Label565; } set { _Label565 = value; } }
		internal virtual System.Windows.Forms.Label Label566 { get { return _Label566; } set { _Label566 = value; } }
		internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId { get { return _txtITRUAdhaarId; } set { _txtITRUAdhaarId = value; } }
		internal virtual System.Windows.Forms.Label Label567 { get { return _Label567; } set { _Label567 = value; } }
		internal virtual System.Windows.Forms.Label Label568 { get { return _Label568; } set { _Label568 = value; } }
		internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo { get { return _txtITRUAdhaarNo; } set { _txtITRUAdhaarNo = value; } }

		internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
		{
			get
			{
				return _mskITRUDate;
			}

			set
			{
				var value_TextChanged = new System.EventHandler(this.txtITRUAck_TextChanged);
				if (_mskITRUDate != null)
				{
					_mskITRUDate.TextChanged -= value_TextChanged;
				}

				_mskITRUDate = value;
				if (_mskITRUDate != null)
				{
					_mskITRUDate.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAck
		{
			get
			{
				return _txtITRUAck;
			}

			set
			{
				var value_TextChanged = new System.EventHandler(this.txtITRUAck_TextChanged);
				if (_txtITRUAck != null)
				{
					_txtITRUAck.TextChanged -= value_TextChanged;
				}

				_txtITRUAck = value;
				if (_txtITRUAck != null)
				{
					_txtITRUAck.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label569 { get { return _Label569; } set { _Label569 = value; } }
		internal virtual System.Windows.Forms.Label Label570 { get { return _Label570; } set { _Label570 = value; } }
		internal virtual System.Windows.Forms.Label Label571 { get { return _Label571; } set { _Label571 = value; } }
		internal virtual System.Windows.Forms.Label Label572 { get { return _Label572; } set { _Label572 = value; } }

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
		{
			get
			{
				return _sprITRUTxPayment2;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment2_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment2_Change);
				System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITRUTxPayment2_MouseDown);
				if (_sprITRUTxPayment2 != null)
				{
					_sprITRUTxPayment2.Advance -= value_Advance;
					_sprITRUTxPayment2.Change -= value_Change;
					_sprITRUTxPayment2.MouseDown -= value_MouseDown;
				}

				_sprITRUTxPayment2 = value;
				if (_sprITRUTxPayment2 != null)
				{
					_sprITRUTxPayment2.Advance += value_Advance;
					_sprITRUTxPayment2.Change += value_Change;
					_sprITRUTxPayment2.MouseDown += value_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1 { get { return _sprITRUTxPayment2_Sheet1; } set { _sprITRUTxPayment2_Sheet1 = value; } }
		internal virtual System.Windows.Forms.TextBox txtITRU140B2 { get { return _txtITRU140B2; } set { _txtITRU140B2 = value; } }
		internal virtual System.Windows.Forms.TextBox txtITRURelifamt { get { return _txtITRURelifamt; } set { _txtITRURelifamt = value; } }
		internal virtual System.Windows.Forms.Label Label573 { get { return _Label573; } set { _Label573 = value; } }
		internal virtual System.Windows.Forms.Label Label574 { get { return _Label574; } set { _Label574 = value; } }
		internal virtual System.Windows.Forms.Label Label575 { get { return _Label575; } set { _Label575 = value; } }

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
		{
			get
			{
				return _sprITRUTxPayment;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRUTxPayment_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprITRUTxPayment_Change);
				System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITRUTxPayment_MouseDown);
				if (_sprITRUTxPayment != null)
				{
					_sprITRUTxPayment.Advance -= value_Advance;
					_sprITRUTxPayment.Change -= value_Change;
					_sprITRUTxPayment.MouseDown -= value_MouseDown;
				}

				_sprITRUTxPayment = value;
				if (_sprITRUTxPayment != null)
				{
					_sprITRUTxPayment.Advance += value_Advance;
					_sprITRUTxPayment.Change += value_Change;
					_sprITRUTxPayment.MouseDown += value_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1 { get { return _sprITRUTxPayment_Sheet1; } set { _sprITRUTxPayment_Sheet1 = value; } }
	}
}

using System;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.SheetView _sprExmpIncomeUS1021_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprExmpIncomeUS1021_Sheet1
		{
			get
			{
				return _sprExmpIncomeUS1021_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprExmpIncomeUS1021_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprExmptIncomeUS1023C;

		internal virtual FarPoint.Win.Spread.FpSpread sprExmptIncomeUS1023C
		{
			get
			{
				return _sprExmptIncomeUS1023C;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprExmptIncomeUS1023C_Advance);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprExmptIncomeUS1023C_Change);
				EventHandler eventHandler = new EventHandler(sprExmptIncomeUS1023C_MouseHover);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprExmptIncomeUS1023C;
				if (fpSpread != null)
				{
					fpSpread.Advance -= AdvanceEventHandler;
					fpSpread.Change -= ChangeEventHandler;
					fpSpread.MouseHover -= eventHandler;
				}
				_sprExmptIncomeUS1023C = value;
				fpSpread = _sprExmptIncomeUS1023C;
				if (fpSpread != null)
				{
					fpSpread.Advance += AdvanceEventHandler;
					fpSpread.Change += ChangeEventHandler;
					fpSpread.MouseHover += eventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprExmptIncomeUS1023C_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprExmptIncomeUS1023C_Sheet1
		{
			get
			{
				return _sprExmptIncomeUS1023C_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprExmptIncomeUS1023C_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label373;

		internal virtual System.Windows.Forms.Label Label373
		{
			get
			{
				return _Label373;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label373 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtIncChrgbleUS13B;

		internal virtual System.Windows.Forms.TextBox txtIncChrgbleUS13B
		{
			get
			{
				return _txtIncChrgbleUS13B;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossIncome_TextChanged;
				EventHandler value3 = txtt2TotIncNotPart7And11Abv_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtIncChrgbleUS13B;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
					textBox.TextChanged -= value3;
				}
				_txtIncChrgbleUS13B = value;
				textBox = _txtIncChrgbleUS13B;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
					textBox.TextChanged += value3;
				}
			}
		}

		private System.Windows.Forms.Label _Label687;

		internal virtual System.Windows.Forms.Label Label687
		{
			get
			{
				return _Label687;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label687 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprBankForeign;

		internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
		{
			get
			{
				return _sprBankForeign;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprBankForeign_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBankForeign_Advance);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprBankForeign;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= MouseEventHandler;
					fpSpread.Advance -= AdvanceEventHandler;
				}
				_sprBankForeign = value;
				fpSpread = _sprBankForeign;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += MouseEventHandler;
					fpSpread.Advance += AdvanceEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
		{
			get
			{
				return _sprBankForeign_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprBankForeign_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label688;

		internal virtual System.Windows.Forms.Label Label688
		{
			get
			{
				return _Label688;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label688 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboSubStatus;

		internal virtual System.Windows.Forms.ComboBox cboSubStatus
		{
			get
			{
				return _cboSubStatus;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboSubStatus = value;
			}
		}

		private System.Windows.Forms.Label _Label206;

		internal virtual System.Windows.Forms.Label Label206
		{
			get
			{
				return _Label206;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label206 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtZipCode;

		internal virtual System.Windows.Forms.TextBox txtZipCode
		{
			get
			{
				return _txtZipCode;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtZipCode = value;
			}
		}

		private System.Windows.Forms.Label _Label689;

		internal virtual System.Windows.Forms.Label Label689
		{
			get
			{
				return _Label689;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label689 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtCountryCodeMobileNo2;

		internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo2
		{
			get
			{
				return _txtCountryCodeMobileNo2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCountryCodeMobileNo2 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtCountryCodeMobileNo1;

		internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo1
		{
			get
			{
				return _txtCountryCodeMobileNo1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCountryCodeMobileNo1 = value;
			}
		}

		private System.Windows.Forms.Label _Label418;

		internal virtual System.Windows.Forms.Label Label418
		{
			get
			{
				return _Label418;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label418 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtInt234F;

		internal virtual System.Windows.Forms.TextBox txtInt234F
		{
			get
			{
				return _txtInt234F;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtInt234F;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtInt234F = value;
				textBox = _txtInt234F;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtInt234C;

		internal virtual System.Windows.Forms.TextBox txtInt234C
		{
			get
			{
				return _txtInt234C;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtInt234C;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtInt234C = value;
				textBox = _txtInt234C;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtInt234B;

		internal virtual System.Windows.Forms.TextBox txtInt234B
		{
			get
			{
				return _txtInt234B;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtInt234B;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtInt234B = value;
				textBox = _txtInt234B;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtInt234A;

		internal virtual System.Windows.Forms.TextBox txtInt234A
		{
			get
			{
				return _txtInt234A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtInt234A;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtInt234A = value;
				textBox = _txtInt234A;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		private System.Windows.Forms.Label _Label424;

		internal virtual System.Windows.Forms.Label Label424
		{
			get
			{
				return _Label424;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label424 = value;
			}
		}

		private System.Windows.Forms.Label _Label425;

		internal virtual System.Windows.Forms.Label Label425
		{
			get
			{
				return _Label425;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label425 = value;
			}
		}

		private System.Windows.Forms.Label _Label691;

		internal virtual System.Windows.Forms.Label Label691
		{
			get
			{
				return _Label691;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label691 = value;
			}
		}

		private System.Windows.Forms.Label _Label697;

		internal virtual System.Windows.Forms.Label Label697
		{
			get
			{
				return _Label697;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label697 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSpecificGrants;

		internal virtual System.Windows.Forms.TextBox txtSpecificGrants
		{
			get
			{
				return _txtSpecificGrants;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrantsReceivedFormGovt_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtSpecificGrants;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtSpecificGrants = value;
				textBox = _txtSpecificGrants;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprTDS16A;

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
		{
			get
			{
				return _sprTDS16A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprTDS16A_MouseDown);
				EventHandler eventHandler = new EventHandler(sprTDS16A_Enter);
				EventHandler eventHandler2 = new EventHandler(sprTDS16A_Leave);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprTDS16A;
				if (fpSpread != null)
				{
					fpSpread.Advance -= AdvanceEventHandler;
					fpSpread.Change -= ChangeEventHandler;
					fpSpread.EditChange -= EditorNotifyEventHandler;
					fpSpread.MouseDown -= MouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				_sprTDS16A = value;
				fpSpread = _sprTDS16A;
				if (fpSpread != null)
				{
					fpSpread.Advance += AdvanceEventHandler;
					fpSpread.Change += ChangeEventHandler;
					fpSpread.EditChange += EditorNotifyEventHandler;
					fpSpread.MouseDown += MouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
		{
			get
			{
				return _sprTDS16A_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS16A_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
		{
			get
			{
				return _sprTDS26QB;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_EditChange);
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprTDS26QB_MouseDown);
				EventHandler eventHandler = new EventHandler(sprTDS26QB_Enter);
				EventHandler eventHandler2 = new EventHandler(sprTDS26QB_Leave);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprTDS26QB;
				if (fpSpread != null)
				{
					fpSpread.Advance -= AdvanceEventHandler;
					fpSpread.Change -= ChangeEventHandler;
					fpSpread.EditChange -= EditorNotifyEventHandler;
					fpSpread.MouseDown -= MouseEventHandler;
					fpSpread.Enter -= eventHandler;
					fpSpread.Leave -= eventHandler2;
				}
				_sprTDS26QB = value;
				fpSpread = _sprTDS26QB;
				if (fpSpread != null)
				{
					fpSpread.Advance += AdvanceEventHandler;
					fpSpread.Change += ChangeEventHandler;
					fpSpread.EditChange += EditorNotifyEventHandler;
					fpSpread.MouseDown += MouseEventHandler;
					fpSpread.Enter += eventHandler;
					fpSpread.Leave += eventHandler2;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
		{
			get
			{
				return _sprTDS26QB_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS26QB_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Button _btnSaveToComputation;

		internal virtual System.Windows.Forms.Button btnSaveToComputation
		{
			get
			{
				return _btnSaveToComputation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSaveToComputation_Click;
				System.Windows.Forms.Button button = _btnSaveToComputation;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnSaveToComputation = value;
				button = _btnSaveToComputation;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		private System.Windows.Forms.ComboBox _cboProjectOrInstDtlsFlg;

		internal virtual System.Windows.Forms.ComboBox cboProjectOrInstDtlsFlg
		{
			get
			{
				return _cboProjectOrInstDtlsFlg;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboProjectOrInstDtlsFlg = value;
			}
		}

		private System.Windows.Forms.Label _Label686;

		internal virtual System.Windows.Forms.Label Label686
		{
			get
			{
				return _Label686;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label686 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprRegApprUnderITADtls;

		internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderITADtls
		{
			get
			{
				return _sprRegApprUnderITADtls;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprRegApprUnderITADtls_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRegApprUnderITADtls_Advance);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprRegApprUnderITADtls;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= MouseEventHandler;
					fpSpread.Advance -= AdvanceEventHandler;
				}
				_sprRegApprUnderITADtls = value;
				fpSpread = _sprRegApprUnderITADtls;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += MouseEventHandler;
					fpSpread.Advance += AdvanceEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprRegApprUnderITADtls_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderITADtls_Sheet1
		{
			get
			{
				return _sprRegApprUnderITADtls_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprRegApprUnderITADtls_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprRegApprUnderOthITADtls;

		internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderOthITADtls
		{
			get
			{
				return _sprRegApprUnderOthITADtls;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler MouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprRegApprUnderOthITADtls_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRegApprUnderOthITADtls_Advance);
				FarPoint.Win.Spread.FpSpread fpSpread = _sprRegApprUnderOthITADtls;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= MouseEventHandler;
					fpSpread.Advance -= AdvanceEventHandler;
				}
				_sprRegApprUnderOthITADtls = value;
				fpSpread = _sprRegApprUnderOthITADtls;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += MouseEventHandler;
					fpSpread.Advance += AdvanceEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprRegApprUnderOthITADtls_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderOthITADtls_Sheet1
		{
			get
			{
				return _sprRegApprUnderOthITADtls_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprRegApprUnderOthITADtls_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label709;

		internal virtual System.Windows.Forms.Label Label709
		{
			get
			{
				return _Label709;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label709 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboSecExemptionClaimed;

		internal virtual System.Windows.Forms.ComboBox cboSecExemptionClaimed
		{
			get
			{
				return _cboSecExemptionClaimed;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = cboSecExemptionClaimed_SelectedIndexChanged;
				System.Windows.Forms.ComboBox comboBox = _cboSecExemptionClaimed;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboSecExemptionClaimed = value;
				comboBox = _cboSecExemptionClaimed;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

		private System.Windows.Forms.Label _Label710;

		internal virtual System.Windows.Forms.Label Label710
		{
			get
			{
				return _Label710;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label710 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtFax;

		internal virtual System.Windows.Forms.TextBox txtFax
		{
			get
			{
				return _txtFax;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFax = value;
			}
		}

		private System.Windows.Forms.Label _Label1;

		internal virtual System.Windows.Forms.Label Label1
		{
			get
			{
				return _Label1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage24;

		internal virtual System.Windows.Forms.TabPage TabPage24
		{
			get
			{
				return _TabPage24;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage24 = value;
			}
		}

		private System.Windows.Forms.Label _Label671;

		internal virtual System.Windows.Forms.Label Label671
		{
			get
			{
				return _Label671;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label671 = value;
			}
		}

		private System.Windows.Forms.Label _Label699;

		internal virtual System.Windows.Forms.Label Label699
		{
			get
			{
				return _Label699;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label699 = value;
			}
		}

		private System.Windows.Forms.Label _Label698;

		internal virtual System.Windows.Forms.Label Label698
		{
			get
			{
				return _Label698;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label698 = value;
			}
		}

		private System.Windows.Forms.Label _Label672;

		internal virtual System.Windows.Forms.Label Label672
		{
			get
			{
				return _Label672;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label672 = value;
			}
		}

		private System.Windows.Forms.Label _Label720;

		internal virtual System.Windows.Forms.Label Label720
		{
			get
			{
				return _Label720;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label720 = value;
			}
		}

		private System.Windows.Forms.Label _Label719;

		internal virtual System.Windows.Forms.Label Label719
		{
			get
			{
				return _Label719;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label719 = value;
			}
		}

		private System.Windows.Forms.Label _Label718;

		internal virtual System.Windows.Forms.Label Label718
		{
			get
			{
				return _Label718;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label718 = value;
			}
		}

		private System.Windows.Forms.Label _Label714;

		internal virtual System.Windows.Forms.Label Label714
		{
			get
			{
				return _Label714;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label714 = value;
			}
		}

		private System.Windows.Forms.Label _Label713;

		internal virtual System.Windows.Forms.Label Label713
		{
			get
			{
				return _Label713;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label713 = value;
			}
		}

		private System.Windows.Forms.Label _Label712;

		internal virtual System.Windows.Forms.Label Label712
		{
			get
			{
				return _Label712;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label712 = value;
			}
		}

		private System.Windows.Forms.Label _Label716;

		internal virtual System.Windows.Forms.Label Label716
		{
			get
			{
				return _Label716;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label716 = value;
			}
		}
	}
}

using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR7U_24 : Form
{
	[AccessedThroughProperty("sprExmpIncomeUS1021_Sheet1")]
	private SheetView _sprExmpIncomeUS1021_Sheet1;

	[AccessedThroughProperty("sprExmptIncomeUS1023C")]
	private FpSpread _sprExmptIncomeUS1023C;

	[AccessedThroughProperty("sprExmptIncomeUS1023C_Sheet1")]
	private SheetView _sprExmptIncomeUS1023C_Sheet1;

	[AccessedThroughProperty("Label373")]
	private Label _Label373;

	[AccessedThroughProperty("txtIncChrgbleUS13B")]
	private TextBox _txtIncChrgbleUS13B;

	[AccessedThroughProperty("Label687")]
	private Label _Label687;

	[AccessedThroughProperty("sprBankForeign")]
	private FpSpread _sprBankForeign;

	[AccessedThroughProperty("sprBankForeign_Sheet1")]
	private SheetView _sprBankForeign_Sheet1;

	[AccessedThroughProperty("Label688")]
	private Label _Label688;

	[AccessedThroughProperty("cboSubStatus")]
	private ComboBox _cboSubStatus;

	[AccessedThroughProperty("Label206")]
	private Label _Label206;

	[AccessedThroughProperty("txtZipCode")]
	private TextBox _txtZipCode;

	[AccessedThroughProperty("Label689")]
	private Label _Label689;

	[AccessedThroughProperty("txtCountryCodeMobileNo2")]
	private TextBox _txtCountryCodeMobileNo2;

	[AccessedThroughProperty("txtCountryCodeMobileNo1")]
	private TextBox _txtCountryCodeMobileNo1;

	[AccessedThroughProperty("Label418")]
	private Label _Label418;

	[AccessedThroughProperty("txtInt234F")]
	private TextBox _txtInt234F;

	[AccessedThroughProperty("txtInt234C")]
	private TextBox _txtInt234C;

	[AccessedThroughProperty("txtInt234B")]
	private TextBox _txtInt234B;

	[AccessedThroughProperty("txtInt234A")]
	private TextBox _txtInt234A;

	[AccessedThroughProperty("Label424")]
	private Label _Label424;

	[AccessedThroughProperty("Label425")]
	private Label _Label425;

	[AccessedThroughProperty("Label691")]
	private Label _Label691;

	[AccessedThroughProperty("Label697")]
	private Label _Label697;

	[AccessedThroughProperty("txtSpecificGrants")]
	private TextBox _txtSpecificGrants;

	[AccessedThroughProperty("sprTDS16A")]
	private FpSpread _sprTDS16A;

	[AccessedThroughProperty("sprTDS16A_Sheet1")]
	private SheetView _sprTDS16A_Sheet1;

	[AccessedThroughProperty("sprTDS26QB")]
	private FpSpread _sprTDS26QB;

	[AccessedThroughProperty("sprTDS26QB_Sheet1")]
	private SheetView _sprTDS26QB_Sheet1;

	[AccessedThroughProperty("btnSaveToComputation")]
	private Button _btnSaveToComputation;

	[AccessedThroughProperty("cboProjectOrInstDtlsFlg")]
	private ComboBox _cboProjectOrInstDtlsFlg;

	[AccessedThroughProperty("Label686")]
	private Label _Label686;

	[AccessedThroughProperty("sprRegApprUnderITADtls")]
	private FpSpread _sprRegApprUnderITADtls;

	[AccessedThroughProperty("sprRegApprUnderITADtls_Sheet1")]
	private SheetView _sprRegApprUnderITADtls_Sheet1;

	[AccessedThroughProperty("sprRegApprUnderOthITADtls")]
	private FpSpread _sprRegApprUnderOthITADtls;

	[AccessedThroughProperty("sprRegApprUnderOthITADtls_Sheet1")]
	private SheetView _sprRegApprUnderOthITADtls_Sheet1;

	[AccessedThroughProperty("Label709")]
	private Label _Label709;

	[AccessedThroughProperty("cboSecExemptionClaimed")]
	private ComboBox _cboSecExemptionClaimed;

	[AccessedThroughProperty("Label710")]
	private Label _Label710;

	[AccessedThroughProperty("txtFax")]
	private TextBox _txtFax;

	[AccessedThroughProperty("Label1")]
	private Label _Label1;

	[AccessedThroughProperty("TabPage24")]
	private TabPage _TabPage24;

	[AccessedThroughProperty("Label671")]
	private Label _Label671;

	[AccessedThroughProperty("Label699")]
	private Label _Label699;

	[AccessedThroughProperty("Label698")]
	private Label _Label698;

	[AccessedThroughProperty("Label672")]
	private Label _Label672;

	[AccessedThroughProperty("Label720")]
	private Label _Label720;

	[AccessedThroughProperty("Label719")]
	private Label _Label719;

	[AccessedThroughProperty("Label718")]
	private Label _Label718;

	[AccessedThroughProperty("Label714")]
	private Label _Label714;

	[AccessedThroughProperty("Label713")]
	private Label _Label713;

	[AccessedThroughProperty("Label712")]
	private Label _Label712;

	[AccessedThroughProperty("Label716")]
	private Label _Label716;

	internal virtual SheetView sprExmpIncomeUS1021_Sheet1
	{
		get
		{
			return _sprExmpIncomeUS1021_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprExmpIncomeUS1021_Sheet1 = value;
		}
	}

	internal virtual FpSpread sprExmptIncomeUS1023C
	{
		get
		{
			return _sprExmptIncomeUS1023C;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprExmptIncomeUS1023C_Advance;
			ChangeEventHandler value3 = sprExmptIncomeUS1023C_Change;
			EventHandler value4 = sprExmptIncomeUS1023C_MouseHover;
			if (_sprExmptIncomeUS1023C != null)
			{
				_sprExmptIncomeUS1023C.Advance -= value2;
				_sprExmptIncomeUS1023C.Change -= value3;
				_sprExmptIncomeUS1023C.MouseHover -= value4;
			}
			_sprExmptIncomeUS1023C = value;
			if (_sprExmptIncomeUS1023C != null)
			{
				_sprExmptIncomeUS1023C.Advance += value2;
				_sprExmptIncomeUS1023C.Change += value3;
				_sprExmptIncomeUS1023C.MouseHover += value4;
			}
		}
	}

	internal virtual SheetView sprExmptIncomeUS1023C_Sheet1
	{
		get
		{
			return _sprExmptIncomeUS1023C_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprExmptIncomeUS1023C_Sheet1 = value;
		}
	}

	internal virtual Label Label373
	{
		get
		{
			return _Label373;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label373 = value;
		}
	}

	internal virtual TextBox txtIncChrgbleUS13B
	{
		get
		{
			return _txtIncChrgbleUS13B;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtGrossIncome_TextChanged;
			EventHandler value3 = txtt2TotIncNotPart7And11Abv_TextChanged;
			if (_txtIncChrgbleUS13B != null)
			{
				_txtIncChrgbleUS13B.TextChanged -= value2;
				_txtIncChrgbleUS13B.TextChanged -= value3;
			}
			_txtIncChrgbleUS13B = value;
			if (_txtIncChrgbleUS13B != null)
			{
				_txtIncChrgbleUS13B.TextChanged += value2;
				_txtIncChrgbleUS13B.TextChanged += value3;
			}
		}
	}

	internal virtual Label Label687
	{
		get
		{
			return _Label687;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label687 = value;
		}
	}

	internal virtual FpSpread sprBankForeign
	{
		get
		{
			return _sprBankForeign;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			MouseEventHandler value2 = sprBankForeign_MouseDown;
			AdvanceEventHandler value3 = sprBankForeign_Advance;
			if (_sprBankForeign != null)
			{
				_sprBankForeign.MouseDown -= value2;
				_sprBankForeign.Advance -= value3;
			}
			_sprBankForeign = value;
			if (_sprBankForeign != null)
			{
				_sprBankForeign.MouseDown += value2;
				_sprBankForeign.Advance += value3;
			}
		}
	}

	internal virtual SheetView sprBankForeign_Sheet1
	{
		get
		{
			return _sprBankForeign_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprBankForeign_Sheet1 = value;
		}
	}

	internal virtual Label Label688
	{
		get
		{
			return _Label688;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label688 = value;
		}
	}

	internal virtual ComboBox cboSubStatus
	{
		get
		{
			return _cboSubStatus;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboSubStatus = value;
		}
	}

	internal virtual Label Label206
	{
		get
		{
			return _Label206;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label206 = value;
		}
	}

	internal virtual TextBox txtZipCode
	{
		get
		{
			return _txtZipCode;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtZipCode = value;
		}
	}

	internal virtual Label Label689
	{
		get
		{
			return _Label689;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label689 = value;
		}
	}

	internal virtual TextBox txtCountryCodeMobileNo2
	{
		get
		{
			return _txtCountryCodeMobileNo2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtCountryCodeMobileNo2 = value;
		}
	}

	internal virtual TextBox txtCountryCodeMobileNo1
	{
		get
		{
			return _txtCountryCodeMobileNo1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtCountryCodeMobileNo1 = value;
		}
	}

	internal virtual Label Label418
	{
		get
		{
			return _Label418;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label418 = value;
		}
	}

	internal virtual TextBox txtInt234F
	{
		get
		{
			return _txtInt234F;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtInt234A_TextChanged;
			if (_txtInt234F != null)
			{
				_txtInt234F.TextChanged -= value2;
			}
			_txtInt234F = value;
			if (_txtInt234F != null)
			{
				_txtInt234F.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtInt234C
	{
		get
		{
			return _txtInt234C;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtInt234A_TextChanged;
			if (_txtInt234C != null)
			{
				_txtInt234C.TextChanged -= value2;
			}
			_txtInt234C = value;
			if (_txtInt234C != null)
			{
				_txtInt234C.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtInt234B
	{
		get
		{
			return _txtInt234B;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtInt234A_TextChanged;
			if (_txtInt234B != null)
			{
				_txtInt234B.TextChanged -= value2;
			}
			_txtInt234B = value;
			if (_txtInt234B != null)
			{
				_txtInt234B.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtInt234A
	{
		get
		{
			return _txtInt234A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtInt234A_TextChanged;
			if (_txtInt234A != null)
			{
				_txtInt234A.TextChanged -= value2;
			}
			_txtInt234A = value;
			if (_txtInt234A != null)
			{
				_txtInt234A.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label424
	{
		get
		{
			return _Label424;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label424 = value;
		}
	}

	internal virtual Label Label425
	{
		get
		{
			return _Label425;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label425 = value;
		}
	}

	internal virtual Label Label691
	{
		get
		{
			return _Label691;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label691 = value;
		}
	}

	internal virtual Label Label697
	{
		get
		{
			return _Label697;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label697 = value;
		}
	}

	internal virtual TextBox txtSpecificGrants
	{
		get
		{
			return _txtSpecificGrants;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtGrantsReceivedFormGovt_TextChanged;
			if (_txtSpecificGrants != null)
			{
				_txtSpecificGrants.TextChanged -= value2;
			}
			_txtSpecificGrants = value;
			if (_txtSpecificGrants != null)
			{
				_txtSpecificGrants.TextChanged += value2;
			}
		}
	}

	internal virtual FpSpread sprTDS16A
	{
		get
		{
			return _sprTDS16A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprTDS16A_Advance;
			ChangeEventHandler value3 = sprTDS16A_Change;
			EditorNotifyEventHandler value4 = sprTDS16A_EditChange;
			MouseEventHandler value5 = sprTDS16A_MouseDown;
			EventHandler value6 = sprTDS16A_Enter;
			EventHandler value7 = sprTDS16A_Leave;
			if (_sprTDS16A != null)
			{
				_sprTDS16A.Advance -= value2;
				_sprTDS16A.Change -= value3;
				_sprTDS16A.EditChange -= value4;
				_sprTDS16A.MouseDown -= value5;
				_sprTDS16A.Enter -= value6;
				_sprTDS16A.Leave -= value7;
			}
			_sprTDS16A = value;
			if (_sprTDS16A != null)
			{
				_sprTDS16A.Advance += value2;
				_sprTDS16A.Change += value3;
				_sprTDS16A.EditChange += value4;
				_sprTDS16A.MouseDown += value5;
				_sprTDS16A.Enter += value6;
				_sprTDS16A.Leave += value7;
			}
		}
	}

	internal virtual SheetView sprTDS16A_Sheet1
	{
		get
		{
			return _sprTDS16A_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprTDS16A_Sheet1 = value;
		}
	}

	internal virtual FpSpread sprTDS26QB
	{
		get
		{
			return _sprTDS26QB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprTDS26QB_Advance;
			ChangeEventHandler value3 = sprTDS26QB_Change;
			EditorNotifyEventHandler value4 = sprTDS26QB_EditChange;
			MouseEventHandler value5 = sprTDS26QB_MouseDown;
			EventHandler value6 = sprTDS26QB_Enter;
			EventHandler value7 = sprTDS26QB_Leave;
			if (_sprTDS26QB != null)
			{
				_sprTDS26QB.Advance -= value2;
				_sprTDS26QB.Change -= value3;
				_sprTDS26QB.EditChange -= value4;
				_sprTDS26QB.MouseDown -= value5;
				_sprTDS26QB.Enter -= value6;
				_sprTDS26QB.Leave -= value7;
			}
			_sprTDS26QB = value;
			if (_sprTDS26QB != null)
			{
				_sprTDS26QB.Advance += value2;
				_sprTDS26QB.Change += value3;
				_sprTDS26QB.EditChange += value4;
				_sprTDS26QB.MouseDown += value5;
				_sprTDS26QB.Enter += value6;
				_sprTDS26QB.Leave += value7;
			}
		}
	}

	internal virtual SheetView sprTDS26QB_Sheet1
	{
		get
		{
			return _sprTDS26QB_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprTDS26QB_Sheet1 = value;
		}
	}

	internal virtual Button btnSaveToComputation
	{
		get
		{
			return _btnSaveToComputation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = btnSaveToComputation_Click;
			if (_btnSaveToComputation != null)
			{
				_btnSaveToComputation.Click -= value2;
			}
			_btnSaveToComputation = value;
			if (_btnSaveToComputation != null)
			{
				_btnSaveToComputation.Click += value2;
			}
		}
	}

	internal virtual ComboBox cboProjectOrInstDtlsFlg
	{
		get
		{
			return _cboProjectOrInstDtlsFlg;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboProjectOrInstDtlsFlg = value;
		}
	}

	internal virtual Label Label686
	{
		get
		{
			return _Label686;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label686 = value;
		}
	}

	internal virtual FpSpread sprRegApprUnderITADtls
	{
		get
		{
			return _sprRegApprUnderITADtls;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			MouseEventHandler value2 = sprRegApprUnderITADtls_MouseDown;
			AdvanceEventHandler value3 = sprRegApprUnderITADtls_Advance;
			if (_sprRegApprUnderITADtls != null)
			{
				_sprRegApprUnderITADtls.MouseDown -= value2;
				_sprRegApprUnderITADtls.Advance -= value3;
			}
			_sprRegApprUnderITADtls = value;
			if (_sprRegApprUnderITADtls != null)
			{
				_sprRegApprUnderITADtls.MouseDown += value2;
				_sprRegApprUnderITADtls.Advance += value3;
			}
		}
	}

	internal virtual SheetView sprRegApprUnderITADtls_Sheet1
	{
		get
		{
			return _sprRegApprUnderITADtls_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprRegApprUnderITADtls_Sheet1 = value;
		}
	}

	internal virtual FpSpread sprRegApprUnderOthITADtls
	{
		get
		{
			return _sprRegApprUnderOthITADtls;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			MouseEventHandler value2 = sprRegApprUnderOthITADtls_MouseDown;
			AdvanceEventHandler value3 = sprRegApprUnderOthITADtls_Advance;
			if (_sprRegApprUnderOthITADtls != null)
			{
				_sprRegApprUnderOthITADtls.MouseDown -= value2;
				_sprRegApprUnderOthITADtls.Advance -= value3;
			}
			_sprRegApprUnderOthITADtls = value;
			if (_sprRegApprUnderOthITADtls != null)
			{
				_sprRegApprUnderOthITADtls.MouseDown += value2;
				_sprRegApprUnderOthITADtls.Advance += value3;
			}
		}
	}

	internal virtual SheetView sprRegApprUnderOthITADtls_Sheet1
	{
		get
		{
			return _sprRegApprUnderOthITADtls_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprRegApprUnderOthITADtls_Sheet1 = value;
		}
	}

	internal virtual Label Label709
	{
		get
		{
			return _Label709;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label709 = value;
		}
	}

	internal virtual ComboBox cboSecExemptionClaimed
	{
		get
		{
			return _cboSecExemptionClaimed;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = cboSecExemptionClaimed_SelectedIndexChanged;
			if (_cboSecExemptionClaimed != null)
			{
				_cboSecExemptionClaimed.SelectedIndexChanged -= value2;
			}
			_cboSecExemptionClaimed = value;
			if (_cboSecExemptionClaimed != null)
			{
				_cboSecExemptionClaimed.SelectedIndexChanged += value2;
			}
		}
	}

	internal virtual Label Label710
	{
		get
		{
			return _Label710;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label710 = value;
		}
	}

	internal virtual TextBox txtFax
	{
		get
		{
			return _txtFax;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtFax = value;
		}
	}

	internal virtual Label Label1
	{
		get
		{
			return _Label1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label1 = value;
		}
	}

	internal virtual TabPage TabPage24
	{
		get
		{
			return _TabPage24;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage24 = value;
		}
	}

	internal virtual Label Label671
	{
		get
		{
			return _Label671;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label671 = value;
		}
	}

	internal virtual Label Label699
	{
		get
		{
			return _Label699;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label699 = value;
		}
	}

	internal virtual Label Label698
	{
		get
		{
			return _Label698;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label698 = value;
		}
	}

	internal virtual Label Label672
	{
		get
		{
			return _Label672;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label672 = value;
		}
	}

	internal virtual Label Label720
	{
		get
		{
			return _Label720;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label720 = value;
		}
	}

	internal virtual Label Label719
	{
		get
		{
			return _Label719;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label719 = value;
		}
	}

	internal virtual Label Label718
	{
		get
		{
			return _Label718;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label718 = value;
		}
	}

	internal virtual Label Label714
	{
		get
		{
			return _Label714;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label714 = value;
		}
	}

	internal virtual Label Label713
	{
		get
		{
			return _Label713;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label713 = value;
		}
	}

	internal virtual Label Label712
	{
		get
		{
			return _Label712;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label712 = value;
		}
	}

	internal virtual Label Label716
	{
		get
		{
			return _Label716;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label716 = value;
		}
	}
}

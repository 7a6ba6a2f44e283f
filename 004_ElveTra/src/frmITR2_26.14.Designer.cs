using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra;

public partial class frmITR2_26 : Form
{
	[AccessedThroughProperty("txt80GGCeligibleamt")]
	private TextBox _txt80GGCeligibleamt;

	[AccessedThroughProperty("txt80GGCTotal")]
	private TextBox _txt80GGCTotal;

	[AccessedThroughProperty("Label473")]
	private Label _Label473;

	[AccessedThroughProperty("spr80GGC")]
	private FarPoint.Win.Spread.FpSpread _spr80GGC;

	[AccessedThroughProperty("spr80GGC_Sheet1")]
	private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

	[AccessedThroughProperty("Label474")]
	private Label _Label474;

	[AccessedThroughProperty("spr80DD")]
	private FarPoint.Win.Spread.FpSpread _spr80DD;

	[AccessedThroughProperty("spr80DD_Sheet1")]
	private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

	[AccessedThroughProperty("TextBox3")]
	private TextBox _TextBox3;

	[AccessedThroughProperty("Label64")]
	private Label _Label64;

	[AccessedThroughProperty("txtDPIITRegNo")]
	private TextBox _txtDPIITRegNo;

	[AccessedThroughProperty("Label475")]
	private Label _Label475;

	[AccessedThroughProperty("txtPanofStartUp")]
	private TextBox _txtPanofStartUp;

	[AccessedThroughProperty("Label476")]
	private Label _Label476;

	[AccessedThroughProperty("cboITRDueDate")]
	private ComboBox _cboITRDueDate;

	[AccessedThroughProperty("Label477")]
	private Label _Label477;

	[AccessedThroughProperty("Label480")]
	private Label _Label480;

	[AccessedThroughProperty("spr80U")]
	private FarPoint.Win.Spread.FpSpread _spr80U;

	[AccessedThroughProperty("spr80U_Sheet1")]
	private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

	[AccessedThroughProperty("chkprintdate")]
	private CheckBox _chkprintdate;

	[AccessedThroughProperty("ChkuploadITR")]
	private CheckBox _ChkuploadITR;

	[AccessedThroughProperty("chkEditGCSetoff")]
	private CheckBox _chkEditGCSetoff;

	[AccessedThroughProperty("chkPDF")]
	private CheckBox _chkPDF;

	[AccessedThroughProperty("txtTot115AD")]
	private TextBox _txtTot115AD;

	[AccessedThroughProperty("Label479")]
	private Label _Label479;

	[AccessedThroughProperty("txtTot112A")]
	private TextBox _txtTot112A;

	[AccessedThroughProperty("Label332")]
	private Label _Label332;

	[AccessedThroughProperty("TextBox9")]
	private TextBox _TextBox9;

	[AccessedThroughProperty("Label306")]
	private Label _Label306;

	[AccessedThroughProperty("Label483")]
	private Label _Label483;

	[AccessedThroughProperty("txtSTCG20Per")]
	private TextBox _txtSTCG20Per;

	[AccessedThroughProperty("Label484")]
	private Label _Label484;

	[AccessedThroughProperty("txtLTCG125Per")]
	private TextBox _txtLTCG125Per;

	[AccessedThroughProperty("txtTotalExcessTax")]
	private TextBox _txtTotalExcessTax;

	[AccessedThroughProperty("Label507")]
	private Label _Label507;

	[AccessedThroughProperty("Label485")]
	private Label _Label485;

	[AccessedThroughProperty("Label486")]
	private Label _Label486;

	[AccessedThroughProperty("txtDividend22f")]
	private TextBox _txtDividend22f;

	[AccessedThroughProperty("Label487")]
	private Label _Label487;

	[AccessedThroughProperty("Label488")]
	private Label _Label488;

	[AccessedThroughProperty("txttotHPInt")]
	private TextBox _txttotHPInt;

	[AccessedThroughProperty("Label489")]
	private Label _Label489;

	[AccessedThroughProperty("sprHPInterest")]
	private FarPoint.Win.Spread.FpSpread _sprHPInterest;

	[AccessedThroughProperty("sprHPInterest_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

	[AccessedThroughProperty("Label490")]
	private Label _Label490;

	[AccessedThroughProperty("Label491")]
	private Label _Label491;

	[AccessedThroughProperty("spr80CDetails")]
	private FarPoint.Win.Spread.FpSpread _spr80CDetails;

	[AccessedThroughProperty("spr80CDetails_Sheet1")]
	private FarPoint.Win.Spread.SheetView _spr80CDetails_Sheet1;

	[AccessedThroughProperty("txtTot80C")]
	private TextBox _txtTot80C;

	[AccessedThroughProperty("Label492")]
	private Label _Label492;

	[AccessedThroughProperty("Label493")]
	private Label _Label493;

	[AccessedThroughProperty("txtTot80EE")]
	private TextBox _txtTot80EE;

	[AccessedThroughProperty("Label494")]
	private Label _Label494;

	[AccessedThroughProperty("txtTot80E")]
	private TextBox _txtTot80E;

	[AccessedThroughProperty("Label495")]
	private Label _Label495;

	[AccessedThroughProperty("Label496")]
	private Label _Label496;

	[AccessedThroughProperty("sprInt80EE")]
	private FarPoint.Win.Spread.FpSpread _sprInt80EE;

	[AccessedThroughProperty("sprInt80EE_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;

	internal virtual TextBox txt80GGCeligibleamt
	{
		get
		{
			return _txt80GGCeligibleamt;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txt80GGCeligibleamt = value;
		}
	}

	internal virtual TextBox txt80GGCTotal
	{
		get
		{
			return _txt80GGCTotal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txt80GGCTotal = value;
		}
	}

	internal virtual Label Label473
	{
		get
		{
			return _Label473;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80GGC_Advance;
			ChangeEventHandler value3 = spr80GGC_Change;
			MouseEventHandler value4 = spr80GGC_MouseDown;
			EventHandler value5 = spr80GGC_Leave;
			EventHandler value6 = spr80GGC_Enter;
			FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGC;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				((Control)fpSpread).MouseDown -= value4;
				((Control)fpSpread).Leave -= value5;
				((Control)fpSpread).Enter -= value6;
			}
			_spr80GGC = value;
			fpSpread = _spr80GGC;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				((Control)fpSpread).MouseDown += value4;
				((Control)fpSpread).Leave += value5;
				((Control)fpSpread).Enter += value6;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
	{
		get
		{
			return _spr80GGC_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80GGC_Sheet1 = value;
		}
	}

	internal virtual Label Label474
	{
		get
		{
			return _Label474;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80DD_Advance;
			MouseEventHandler value3 = spr80DD_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _spr80DD;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
			}
			_spr80DD = value;
			fpSpread = _spr80DD;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
	{
		get
		{
			return _spr80DD_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80DD_Sheet1 = value;
		}
	}

	internal virtual TextBox TextBox3
	{
		get
		{
			return _TextBox3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TextBox3 = value;
		}
	}

	internal virtual Label Label64
	{
		get
		{
			return _Label64;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label64 = value;
		}
	}

	internal virtual TextBox txtDPIITRegNo
	{
		get
		{
			return _txtDPIITRegNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtDPIITRegNo = value;
		}
	}

	internal virtual Label Label475
	{
		get
		{
			return _Label475;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label475 = value;
		}
	}

	internal virtual TextBox txtPanofStartUp
	{
		get
		{
			return _txtPanofStartUp;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtPanofStartUp = value;
		}
	}

	internal virtual Label Label476
	{
		get
		{
			return _Label476;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label476 = value;
		}
	}

	internal virtual ComboBox cboITRDueDate
	{
		get
		{
			return _cboITRDueDate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboITRDueDate = value;
		}
	}

	internal virtual Label Label477
	{
		get
		{
			return _Label477;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label477 = value;
		}
	}

	internal virtual Label Label480
	{
		get
		{
			return _Label480;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80U_Advance;
			EventHandler value3 = spr80U_Leave;
			EventHandler value4 = spr80U_Enter;
			MouseEventHandler value5 = spr80U_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _spr80U;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).Leave -= value3;
				((Control)fpSpread).Enter -= value4;
				((Control)fpSpread).MouseDown -= value5;
			}
			_spr80U = value;
			fpSpread = _spr80U;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).Leave += value3;
				((Control)fpSpread).Enter += value4;
				((Control)fpSpread).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
	{
		get
		{
			return _spr80U_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80U_Sheet1 = value;
		}
	}

	internal virtual CheckBox chkprintdate
	{
		get
		{
			return _chkprintdate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkprintdate = value;
		}
	}

	internal virtual CheckBox ChkuploadITR
	{
		get
		{
			return _ChkuploadITR;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ChkuploadITR = value;
		}
	}

	internal virtual CheckBox chkEditGCSetoff
	{
		get
		{
			return _chkEditGCSetoff;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = chkEditGCSetoff_CheckedChanged;
			CheckBox checkBox = _chkEditGCSetoff;
			if (checkBox != null)
			{
				checkBox.CheckedChanged -= value2;
			}
			_chkEditGCSetoff = value;
			checkBox = _chkEditGCSetoff;
			if (checkBox != null)
			{
				checkBox.CheckedChanged += value2;
			}
		}
	}

	internal virtual CheckBox chkPDF
	{
		get
		{
			return _chkPDF;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkPDF = value;
		}
	}

	internal virtual TextBox txtTot115AD
	{
		get
		{
			return _txtTot115AD;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTot115AD = value;
		}
	}

	internal virtual Label Label479
	{
		get
		{
			return _Label479;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label479 = value;
		}
	}

	internal virtual TextBox txtTot112A
	{
		get
		{
			return _txtTot112A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTot112A = value;
		}
	}

	internal virtual Label Label332
	{
		get
		{
			return _Label332;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label332 = value;
		}
	}

	internal virtual TextBox TextBox9
	{
		get
		{
			return _TextBox9;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TextBox9 = value;
		}
	}

	internal virtual Label Label306
	{
		get
		{
			return _Label306;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label306 = value;
		}
	}

	internal virtual Label Label483
	{
		get
		{
			return _Label483;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label483 = value;
		}
	}

	internal virtual TextBox txtSTCG20Per
	{
		get
		{
			return _txtSTCG20Per;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSTCG15Per_TextChanged;
			TextBox textBox = _txtSTCG20Per;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtSTCG20Per = value;
			textBox = _txtSTCG20Per;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label484
	{
		get
		{
			return _Label484;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label484 = value;
		}
	}

	internal virtual TextBox txtLTCG125Per
	{
		get
		{
			return _txtLTCG125Per;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtLTCGwithIndex_TextChanged;
			TextBox textBox = _txtLTCG125Per;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtLTCG125Per = value;
			textBox = _txtLTCG125Per;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTotalExcessTax
	{
		get
		{
			return _txtTotalExcessTax;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalExcessTax = value;
		}
	}

	internal virtual Label Label507
	{
		get
		{
			return _Label507;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label507 = value;
		}
	}

	internal virtual Label Label485
	{
		get
		{
			return _Label485;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label485 = value;
		}
	}

	internal virtual Label Label486
	{
		get
		{
			return _Label486;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label486 = value;
		}
	}

	internal virtual TextBox txtDividend22f
	{
		get
		{
			return _txtDividend22f;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDividend22e_TextChanged;
			TextBox textBox = _txtDividend22f;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtDividend22f = value;
			textBox = _txtDividend22f;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label487
	{
		get
		{
			return _Label487;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label487 = value;
		}
	}

	internal virtual Label Label488
	{
		get
		{
			return _Label488;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label488 = value;
		}
	}

	internal virtual TextBox txttotHPInt
	{
		get
		{
			return _txttotHPInt;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txttotHPInt = value;
		}
	}

	internal virtual Label Label489
	{
		get
		{
			return _Label489;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label489 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
	{
		get
		{
			return _sprHPInterest;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ChangeEventHandler value2 = sprHPInterest_Change;
			AdvanceEventHandler value3 = sprHPInterest_Advance;
			MouseEventHandler value4 = sprHPInterest_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprHPInterest;
			if (fpSpread != null)
			{
				fpSpread.Change -= value2;
				fpSpread.Advance -= value3;
				((Control)fpSpread).MouseDown -= value4;
			}
			_sprHPInterest = value;
			fpSpread = _sprHPInterest;
			if (fpSpread != null)
			{
				fpSpread.Change += value2;
				fpSpread.Advance += value3;
				((Control)fpSpread).MouseDown += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
	{
		get
		{
			return _sprHPInterest_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprHPInterest_Sheet1 = value;
		}
	}

	internal virtual Label Label490
	{
		get
		{
			return _Label490;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label490 = value;
		}
	}

	internal virtual Label Label491
	{
		get
		{
			return _Label491;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label491 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
	{
		get
		{
			return _spr80CDetails;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80CDetails_Advance;
			ChangeEventHandler value3 = spr80CDetails_Change;
			MouseEventHandler value4 = spr80CDetails_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _spr80CDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				((Control)fpSpread).MouseDown -= value4;
			}
			_spr80CDetails = value;
			fpSpread = _spr80CDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				((Control)fpSpread).MouseDown += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
	{
		get
		{
			return _spr80CDetails_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80CDetails_Sheet1 = value;
		}
	}

	internal virtual TextBox txtTot80C
	{
		get
		{
			return _txtTot80C;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTot80C = value;
		}
	}

	internal virtual Label Label492
	{
		get
		{
			return _Label492;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label492 = value;
		}
	}

	internal virtual Label Label493
	{
		get
		{
			return _Label493;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label493 = value;
		}
	}

	internal virtual TextBox txtTot80EE
	{
		get
		{
			return _txtTot80EE;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTot80EE = value;
		}
	}

	internal virtual Label Label494
	{
		get
		{
			return _Label494;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label494 = value;
		}
	}

	internal virtual TextBox txtTot80E
	{
		get
		{
			return _txtTot80E;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTot80E = value;
		}
	}

	internal virtual Label Label495
	{
		get
		{
			return _Label495;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label495 = value;
		}
	}

	internal virtual Label Label496
	{
		get
		{
			return _Label496;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label496 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
	{
		get
		{
			return _sprInt80EE;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprInt80EE_Advance;
			MouseEventHandler value3 = sprInt80EE_MouseDown;
			ChangeEventHandler value4 = sprInt80EE_Change;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprInt80EE;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
			}
			_sprInt80EE = value;
			fpSpread = _sprInt80EE;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
	{
		get
		{
			return _sprInt80EE_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprInt80EE_Sheet1 = value;
		}
	}
}

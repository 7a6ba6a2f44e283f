using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra;

public partial class frmITR2_26 : Form
{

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
}

using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4_25 : Form
	{
		internal virtual TextBox txtIncreliefus89AOS
		{
			get
			{
				return _txtIncreliefus89AOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDed57iia_TextChanged;
				TextBox textBox = _txtIncreliefus89AOS;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtIncreliefus89AOS = value;
				textBox = _txtIncreliefus89AOS;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label183
		{
			get
			{
				return _Label183;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label183 = value;
			}
		}

		internal virtual ComboBox cboNewTaxRegime
		{
			get
			{
				return _cboNewTaxRegime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboNewTaxRegime = value;
			}
		}

		internal virtual Label lblITR4
		{
			get
			{
				return _lblITR4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblITR4 = value;
			}
		}

		internal virtual Label lbl10IEA_A
		{
			get
			{
				return _lbl10IEA_A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lbl10IEA_A = value;
			}
		}

		internal virtual ComboBox cboOutNewTax
		{
			get
			{
				return _cboOutNewTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = cboOutNewTax_SelectedIndexChanged;
				ComboBox comboBox = _cboOutNewTax;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboOutNewTax = value;
				comboBox = _cboOutNewTax;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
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

		internal virtual TextBox txtForm10IEAAckNo
		{
			get
			{
				return _txtForm10IEAAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo = value;
			}
		}

		internal virtual MaskedTextBox mskForm10IEADate
		{
			get
			{
				return _mskForm10IEADate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate = value;
			}
		}

		internal virtual Label Label173
		{
			get
			{
				return _Label173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label173 = value;
			}
		}

		internal virtual TextBox txtGTO44ADACash
		{
			get
			{
				return _txtGTO44ADACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTO44ADAOther_TextChanged;
				TextBox textBox = _txtGTO44ADACash;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtGTO44ADACash = value;
				textBox = _txtGTO44ADACash;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label186
		{
			get
			{
				return _Label186;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label186 = value;
			}
		}

		internal virtual Label Label187
		{
			get
			{
				return _Label187;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label187 = value;
			}
		}

		internal virtual TextBox txtGTO44ADAOther
		{
			get
			{
				return _txtGTO44ADAOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTO44ADAOther_TextChanged;
				TextBox textBox = _txtGTO44ADAOther;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtGTO44ADAOther = value;
				textBox = _txtGTO44ADAOther;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtGTO44ADAaccount
		{
			get
			{
				return _txtGTO44ADAaccount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTO44ADAOther_TextChanged;
				TextBox textBox = _txtGTO44ADAaccount;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtGTO44ADAaccount = value;
				textBox = _txtGTO44ADAaccount;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label188
		{
			get
			{
				return _Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label188 = value;
			}
		}

		internal virtual TextBox txtGTOCash
		{
			get
			{
				return _txtGTOCash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTOother_TextChanged;
				TextBox textBox = _txtGTOCash;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtGTOCash = value;
				textBox = _txtGTOCash;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label174
		{
			get
			{
				return _Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label174 = value;
			}
		}

		internal virtual Label Label189
		{
			get
			{
				return _Label189;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label189 = value;
			}
		}

		internal virtual PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = piclocknewregime_Click;
				PictureBox pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_piclocknewregime = value;
				pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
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
				FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80U_Advance;
				EventHandler value3 = spr80U_Enter;
				EventHandler value4 = spr80U_Leave;
				MouseEventHandler value5 = spr80U_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80U;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Enter -= value3;
					fpSpread.Leave -= value4;
					fpSpread.MouseDown -= value5;
				}
				_spr80U = value;
				fpSpread = _spr80U;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Enter += value3;
					fpSpread.Leave += value4;
					fpSpread.MouseDown += value5;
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
				FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80DD_Advance;
				EventHandler value3 = spr80DD_Enter;
				EventHandler value4 = spr80DD_Leave;
				MouseEventHandler value5 = spr80DD_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80DD;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Enter -= value3;
					fpSpread.Leave -= value4;
					fpSpread.MouseDown -= value5;
				}
				_spr80DD = value;
				fpSpread = _spr80DD;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Enter += value3;
					fpSpread.Leave += value4;
					fpSpread.MouseDown += value5;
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

		internal virtual TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}

		internal virtual TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}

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
				FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GGC_Advance;
				MouseEventHandler value3 = spr80GGC_MouseDown;
				EventHandler value4 = spr80GGC_Leave;
				EventHandler value5 = spr80GGC_Enter;
				FarPoint.Win.Spread.ChangeEventHandler value6 = spr80GGC_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGC;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= value3;
					fpSpread.Leave -= value4;
					fpSpread.Enter -= value5;
					fpSpread.Change -= value6;
				}
				_spr80GGC = value;
				fpSpread = _spr80GGC;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += value3;
					fpSpread.Leave += value4;
					fpSpread.Enter += value5;
					fpSpread.Change += value6;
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

		internal virtual Label Label466
		{
			get
			{
				return _Label466;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label466 = value;
			}
		}

		internal virtual TextBox txtGTO44AD
		{
			get
			{
				return _txtGTO44AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtGTO44AD = value;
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

		internal virtual Label Label184
		{
			get
			{
				return _Label184;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label184 = value;
			}
		}

		internal virtual TextBox txtLTCG112A
		{
			get
			{
				return _txtLTCG112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtBusinessIncome_TextChanged;
				EventHandler value3 = txtTotalDeduction_TextChanged;
				EventHandler value4 = txtLTCG112A_TextChanged;
				TextBox textBox = _txtLTCG112A;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
					textBox.TextChanged -= value3;
					textBox.TextChanged -= value4;
				}
				_txtLTCG112A = value;
				textBox = _txtLTCG112A;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
					textBox.TextChanged += value3;
					textBox.TextChanged += value4;
				}
			}
		}

		internal virtual TextBox txtCGCost
		{
			get
			{
				return _txtCGCost;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGCost = value;
			}
		}

		internal virtual TextBox txtCGSale
		{
			get
			{
				return _txtCGSale;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGSale = value;
			}
		}

		internal virtual Label Label190
		{
			get
			{
				return _Label190;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label190 = value;
			}
		}

		internal virtual Label Label191
		{
			get
			{
				return _Label191;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label191 = value;
			}
		}

		internal virtual Label Label192
		{
			get
			{
				return _Label192;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label192 = value;
			}
		}

		internal virtual Label Label193
		{
			get
			{
				return _Label193;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label193 = value;
			}
		}

		internal virtual Label lbl10IEA_C
		{
			get
			{
				return _lbl10IEA_C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lbl10IEA_C = value;
			}
		}

		internal virtual Label lbl10IEA_B
		{
			get
			{
				return _lbl10IEA_B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lbl10IEA_B = value;
			}
		}

		internal virtual TextBox txtForm10IEAAckNo3
		{
			get
			{
				return _txtForm10IEAAckNo3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo3 = value;
			}
		}

		internal virtual MaskedTextBox mskForm10IEADate3
		{
			get
			{
				return _mskForm10IEADate3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate3 = value;
			}
		}

		internal virtual Label Label198
		{
			get
			{
				return _Label198;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label198 = value;
			}
		}

		internal virtual ComboBox cbo3
		{
			get
			{
				return _cbo3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo3 = value;
			}
		}

		internal virtual Label Label199
		{
			get
			{
				return _Label199;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label199 = value;
			}
		}

		internal virtual TextBox txtForm10IEAAckNo2
		{
			get
			{
				return _txtForm10IEAAckNo2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo2 = value;
			}
		}

		internal virtual MaskedTextBox mskForm10IEADate2
		{
			get
			{
				return _mskForm10IEADate2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate2 = value;
			}
		}

		internal virtual Label Label196
		{
			get
			{
				return _Label196;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label196 = value;
			}
		}

		internal virtual ComboBox cbo2
		{
			get
			{
				return _cbo2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo2 = value;
			}
		}

		internal virtual Label Label197
		{
			get
			{
				return _Label197;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label197 = value;
			}
		}

		internal virtual TextBox txtForm10IEAAckNo1
		{
			get
			{
				return _txtForm10IEAAckNo1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo1 = value;
			}
		}
	}
}

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{
		private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
		{
			this.txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			this.txtITRUNetAmtPayable.Text = Conversions.ToString(0);
			double num = Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(this.txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(this.txtITRU234F.Text);
			if (num > 0.0)
			{
				if (this.cboITRUTaxReturn.SelectedIndex == 0)
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.25));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.35));
					}
				}
				else if (this.cboITRUTaxReturn.SelectedIndex == 1)
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.5));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.6));
					}
				}
				else if (this.cboITRUTaxReturn.SelectedIndex == 2)
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.6));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.7));
					}
				}
				else
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.7));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.8));
					}
				}
			}
			else
			{
				this.txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			}
			this.txtITRUAddiTaxLia_TextChanged(null, null);
			this.txtITRUTax140B_TextChanged(null, null);
		}

		private void txtDINNo_TextChanged(object sender, EventArgs e)
		{
			this.txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

		private void txtITRU140B_TextChanged(object sender, EventArgs e)
		{
			this.txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B.Text));
		}

		private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
		{
			this.txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text) - Conversion.Val(this.txtITRUTax140B.Text));
			if (Conversion.Val(this.txtITRUTaxDue.Text) < 0.0)
			{
				this.txtITRUTaxDue.Text = Conversions.ToString(0);
			}
		}

		private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
		{
			this.txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(this.txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(this.txtITRUAddiTaxLia.Text));
		}

		private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboITRUAssyr.Text, "Yes", false) == 0)
			{
				this.txtITRUTotHead_TextChanged(null, null);
			}
			else
			{
				this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
			}
			this.txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(this.txtBalanceTotalIncome.Text));
			this.txtITRUAmtPayable.Text = this.txtTaxPayable.Text;
			this.txtITRUAmtRefundable.Text = this.txtRefund.Text;
		}

		private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
		{
			this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(this.txtITRUTotIncPartBTI.Text) - Conversion.Val(this.txtITRUTotHead.Text));
		}

		private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
		{
			this.txtITRU140B.Text = Conversions.ToString(0);
			checked
			{
				short num2 = (short)(this.sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
				for (short num = 0; num <= num2; num = (short)(num + 1))
				{
					this.txtITRU140B.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRUTxPayment_Sheet1.Cells[(int)num, 3].Value)));
				}
			}
		}

		private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
		{
			this.txtITRU140B2.Text = Conversions.ToString(0);
			checked
			{
				short num2 = (short)(this.sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
				for (short num = 0; num <= num2; num = (short)(num + 1))
				{
					this.txtITRU140B2.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRUTxPayment2_Sheet1.Cells[(int)num, 3].Value)));
				}
			}
		}

		private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUReasons;
		}

		private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUReturn;
		}

		private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment;
		}

		private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment2;
		}

		private void spr80U_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.spr80U);
		}

		private void spr80U_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80U;
		}

		private void ChkuploadITR_CheckedChanged(object sender, EventArgs e)
		{
		}

		private void WordVIA(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
		{
			bookmarkNavigator.MoveToBookmark("SchVIAa");
			bookmarkNavigator.InsertText(this.txt80CAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAb");
			bookmarkNavigator.InsertText(this.txt80CCCAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAc1");
			bookmarkNavigator.InsertText(this.txt80CCD1EmployeeAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAd");
			bookmarkNavigator.InsertText(this.txt80CCD1BAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAe");
			bookmarkNavigator.InsertText(this.txt80CCD2EmployerAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAg");
			bookmarkNavigator.InsertText(this.txt80DAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAh");
			bookmarkNavigator.InsertText(this.txt80DDAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAi");
			bookmarkNavigator.InsertText(this.txt80DDBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAj");
			bookmarkNavigator.InsertText(this.txt80EAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAk");
			bookmarkNavigator.InsertText(this.txt80EEAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAl");
			bookmarkNavigator.InsertText(this.txt80GAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAm");
			bookmarkNavigator.InsertText(this.txt80GGAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAn");
			bookmarkNavigator.InsertText(this.txt80GGAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAo");
			bookmarkNavigator.InsertText(this.txt80GGCAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAp");
			bookmarkNavigator.InsertText(this.txt80QQBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAq");
			bookmarkNavigator.InsertText(this.txt80RRBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAr");
			bookmarkNavigator.InsertText(this.txt80TTAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAs");
			bookmarkNavigator.InsertText(this.txt80TTBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAt");
			bookmarkNavigator.InsertText(this.txt80UAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAu");
			bookmarkNavigator.InsertText(this.txtTotalDeductionAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80EEA");
			bookmarkNavigator.InsertText(this.txt80EEAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80EEB");
			bookmarkNavigator.InsertText(this.txt80EEBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI1");
			bookmarkNavigator.InsertText(this.txtInterestExmptIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI31");
			bookmarkNavigator.InsertText(this.txtNetAgriIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI32");
			bookmarkNavigator.InsertText(this.txtExpenditureIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI33");
			bookmarkNavigator.InsertText(this.txtUnabsorbedAgriIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI34");
			bookmarkNavigator.InsertText(this.txtGrossAgri.Text).ApplyCharacterFormat(characterformat);
			checked
			{
				short num5 = (short)(this.sprEIagri_Sheet1.NonEmptyRowCount - 1);
				for (short num = 0; num <= num5; num = (short)(num + 1))
				{
					short num2 = (short)(num + 1);
					Syncfusion.DocIO.DLS.IWTable iWTable = document.Sections[0].Tables[69];
					if (num < this.sprEIagri_Sheet1.NonEmptyRowCount - 1)
					{
						iWTable.AddRow(true, true);
					}
					((Syncfusion.DocIO.DLS.WTextBody)iWTable[(int)num2, 0]).AddParagraph().AppendText((num + 1).ToString()).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable[(int)num2, 1]).AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num, 0].Text + " " + this.sprEIagri_Sheet1.Cells[(int)num, 1].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable[(int)num2, 2]).AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num, 2].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable[(int)num2, 3]).AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num, 3].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable[(int)num2, 4]).AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[(int)num, 4].Text).ApplyCharacterFormat(characterformat);
				}
				short num3 = (short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
				for (short num = 0; num <= num3; num = (short)(num + 1))
				{
					short num2 = (short)(num + 1);
					Syncfusion.DocIO.DLS.IWTable iWTable2 = document.Sections[0].Tables[71];
					if (num < this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
					{
						iWTable2.AddRow(true, true);
					}
					((Syncfusion.DocIO.DLS.WTextBody)iWTable2[(int)num2, 0]).AddParagraph().AppendText((num + 1).ToString()).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable2[(int)num2, 1]).AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num, 0].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable2[(int)num2, 2]).AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num, 1].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable2[(int)num2, 3]).AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[(int)num, 2].Text).ApplyCharacterFormat(characterformat);
				}
				short num4 = (short)(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
				for (short num = 0; num <= num4; num = (short)(num + 1))
				{
					short num2 = (short)(num + 1);
					Syncfusion.DocIO.DLS.IWTable iWTable3 = document.Sections[0].Tables[73];
					if (num < this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)
					{
						iWTable3.AddRow(true, true);
					}
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 0]).AddParagraph().AppendText((num + 1).ToString()).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 1]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 0].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 2]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 1].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 3]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 2].Text + " " + this.sprEmtDTAA_Sheet1.Cells[(int)num, 3].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 4]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 4].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 5]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 5].Text).ApplyCharacterFormat(characterformat);
					((Syncfusion.DocIO.DLS.WTextBody)iWTable3[(int)num2, 6]).AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[(int)num, 6].Text).ApplyCharacterFormat(characterformat);
				}
				bookmarkNavigator.MoveToBookmark("EI6");
				bookmarkNavigator.InsertText(this.txtExemptPass.Text).ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("EI7");
				bookmarkNavigator.InsertText(this.txtISchEITotal.Text).ApplyCharacterFormat(characterformat);
			}
		}
	}
}

using System;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Windows.Forms;
using System.Drawing;
using FarPoint.CalcEngine;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {
	public partial class frmITR2_26 : System.Windows.Forms.Form {
		private void WordHRA_80E(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
		{
			short j = 0;

			bookmarkNavigator.MoveToBookmark("HRAWP");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("HRARecd");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("HRARentPaid");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Salary171");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Bsalary");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("DearAllwnc");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Salary10per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Salary4050per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("HRAAllow");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);

			j = 0;
			for (int i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[28];
				if (i < spr80CDetails_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[29];
				if (i < spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[30];
				if (i < spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[31];
				if (i < spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[32];
				if (i < spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[33];
				if (i < sprHPInterest_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 4] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 5] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 6] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 7] as WTextBody).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[34];
				if (i < sprInt80E_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 4] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 5] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 6] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 7] as WTextBody).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[35];
				if (i < sprInt80EE_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 4] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 5] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 6] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 7] as WTextBody).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}

			bookmarkNavigator.MoveToBookmark("StampValue80EEA");
			bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);

			j = 0;
			for (int i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 3);
				var tl = document.Sections[1].Tables[36];
				if (i < sprInt80EEA_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 4] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 5] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 6] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 7] as WTextBody).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}

			j = 0;
			for (int i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; i++) {
				j = (short)(i + 2);
				var tl = document.Sections[1].Tables[37];
				if (i < sprInt80EEB_Sheet1.NonEmptyRowCount - 1) {
					tl.AddRow(true, true);
				}

				(tl[j, 0] as WTextBody).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				(tl[j, 1] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 2] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 3] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 4] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 5] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 6] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 7] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				(tl[j, 8] as WTextBody).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			}
		}

		private void Label1_Click(object eventSender, System.EventArgs eventArgs)
		{
		}

		private void cboNewTaxRegime_SelectedIndexChanged(object eventSender, System.EventArgs eventArgs)
		{
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				cboOutNewTax.Text = "No";
			}
			else
			{
				cboOutNewTax.Text = "Yes";
			}
		}

		private void cboReturnType_SelectedIndexChanged_1(object eventSender, System.EventArgs eventArgs)
		{
		}

		private void sprVDA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprVDA_Sheet1.RowCount += 1;
			}
		}

		private void sprVDA_Change(object sender, ChangeEventArgs e)
		{
			txtTotalVDA.Text = "";
			for (int i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
				if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0)
				{
					sprVDA_Sheet1.Cells[i, 5].Value = 0;
				}
				txtTotalVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
			}
		}

		private void txtTotalCG_TextChanged(object sender, System.EventArgs e)
		{
			txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txttotVDA.Text));
		}

		private void txtTotalVDA_TextChanged(object sender, System.EventArgs e)
		{
			txttotVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
			txtBTI3d.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
		}

		private void txtCGIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtBTI3e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI3d.Text));
		}

		private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2-Spouse or Other Person", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
			}
			else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1-Self", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
			}
			else
			{
				sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 3].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 4].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.Transparent;
			}
		}

		private void txtVerPlace_TextChanged(object sender, System.EventArgs e)
		{
			txtVerPlace.Text = txtCity.Text;
		}

		private void cboOutNewTax_SelectedIndexChanged(object eventSender, System.EventArgs eventArgs)
		{
		}

		private void sprOSPTISI_Change(object sender, ChangeEventArgs e)
		{
			txtOS_SI_PassIncome.Text = Conversions.ToString(0);
			for (short i = 0; i <= sprOSPTISI_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTISI_Sheet1.Cells[i, 1].Value));
			}
		}

		private void sprOSPTISI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprOSPTISI_Sheet1.RowCount += 1;
			}
		}

		private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80GGC_Sheet1.RowCount += 1;
			}
		}

		private void spr80GGC_Change(object sender, ChangeEventArgs e)
		{
			txt80GGCCash.Text = Conversions.ToString(0);
			txt80GGCOther.Text = Conversions.ToString(0);
			txt80GGCTotal.Text = Conversions.ToString(0);
			txt80GGCeligibleamt.Text = Conversions.ToString(0);
			for (short i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
			{
				spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
				txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
				txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
				txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
				txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
			}
		}

		private void spr80DD_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80DD_Sheet1.RowCount += 1;
			}
		}

		private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGC;
		}
	}
}

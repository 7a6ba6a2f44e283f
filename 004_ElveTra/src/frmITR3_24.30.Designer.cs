using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR3_24 : Form
{

	private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
		{
			txtHlthInsPremParentsSrCtzn.Enabled = true;
			txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
			txtMedicalExpParentsSrCtzn.Enabled = true;
			txtHlthInsPremParents.Enabled = false;
			txtPrevHlthChckUpParents.Enabled = false;
			txtHlthInsPremParents.Text = Conversions.ToString(0);
			txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
		}
		else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
		{
			txtHlthInsPremParentsSrCtzn.Enabled = false;
			txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
			txtMedicalExpParentsSrCtzn.Enabled = false;
			txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
			txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
			txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
			txtHlthInsPremParents.Enabled = true;
			txtPrevHlthChckUpParents.Enabled = true;
		}
	}

	private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
	{
		txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100000.0)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
		}
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
		}
	}

	private void cboIncDclrdUs_SelectedIndexChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(cboIncDclrdUs.Text, "No", false) == 0)
		{
			cboTotalSalesExcOneCr.Enabled = true;
			cboAgrOFAllAmtsRcvd.Enabled = true;
			cboAgrOFAllPayMade.Enabled = true;
		}
		else
		{
			cboTotalSalesExcOneCr.Enabled = false;
			cboAgrOFAllAmtsRcvd.Enabled = false;
			cboAgrOFAllPayMade.Enabled = false;
		}
	}

	private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprTenantDetails_Sheet1.RowCount = checked(sprTenantDetails_Sheet1.RowCount + 1);
		}
	}

	private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
	{
		int lastRow112A = checked(sprCG112A_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRow112A; i = checked(i + 1))
		{
			int tableRow = checked(i + 3);
			IWTable table = document.Sections[1].Tables[12];
			if (i < checked(sprCG112A_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 9]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 10]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 11]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 12]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 13]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
		}
		bookmarkNavigator.MoveToBookmark("B1");
		bookmarkNavigator.InsertText(txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B2");
		bookmarkNavigator.InsertText(txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B3");
		bookmarkNavigator.InsertText(txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B4");
		bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B5");
		bookmarkNavigator.InsertText(txtFMV112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B6");
		bookmarkNavigator.InsertText(txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B7");
		bookmarkNavigator.InsertText(txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B8");
		bookmarkNavigator.InsertText(txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("B9");
		bookmarkNavigator.InsertText(txtBalance112A.Text).ApplyCharacterFormat(characterformat);
		int lastRow115AD = checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRow115AD; i = checked(i + 1))
		{
			int tableRow = checked(i + 3);
			IWTable table = document.Sections[1].Tables[14];
			if (i < checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 9]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 10]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 11]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 12]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 13]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
		}
		bookmarkNavigator.MoveToBookmark("A1");
		bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A2");
		bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A3");
		bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A4");
		bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A5");
		bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A6");
		bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A7");
		bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A8");
		bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("A9");
		bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);
		int lastRowVDA = checked(sprVDA_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRowVDA; i = checked(i + 1))
		{
			int tableRow = checked(i + 3);
			IWTable table = document.Sections[1].Tables[16];
			if (i < checked(sprVDA_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
		}
		bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
		bookmarkNavigator.InsertText(txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
		bookmarkNavigator.InsertText(txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);
		int lastRow80GGC = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRow80GGC; i = checked(i + 1))
		{
			int tableRow = checked(i + 4);
			IWTable table = document.Sections[1].Tables[18];
			if (i < checked(spr80GGC_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
		}
		bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
		bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
		bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
		bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
		bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
		int lastRow80DD = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRow80DD; i = checked(i + 1))
		{
			int tableRow = checked(i + 3);
			IWTable table = document.Sections[1].Tables[20];
			if (i < checked(spr80DD_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
		}
		int lastRow80U = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= lastRow80U; i = checked(i + 1))
		{
			int tableRow = checked(i + 3);
			IWTable table = document.Sections[1].Tables[21];
			if (i < checked(spr80U_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		}
	}

	private void sprPTI_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprPTI);
	}

	private void sprPTI_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprPTI);
	}

	private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
	{
		txtTaxesPaid.Text = "";
		short lastRow = checked((short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
		for (int i = 0; i <= lastRow; i = checked(i + 1))
		{
			txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value)));
		}
		txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
	}

	private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
	{
		txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
		txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
		txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((object)((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04))));
		txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
		txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
	}

	private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprTPSAPaymentDetails_Sheet1.RowCount = checked(sprTPSAPaymentDetails_Sheet1.RowCount + 1);
		}
	}

	private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
	{
		if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
		{
			sprCG112A_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
			sprCG112A_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
		}
	}

	private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
	{
		if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
		{
			sprCG115AD_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
			sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
		}
	}
}
}

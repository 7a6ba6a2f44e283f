using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR6U_25 : System.Windows.Forms.Form
{
private void PopulateWord_112A(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
{
	Syncfusion.DocIO.DLS.IWTable tableSLFSch112A;
	int row;
	int newRow;
	int NonEmptyRow = sprCG112A_Sheet1.NonEmptyRowCount - 1;
	row = 0;
	while (row <= NonEmptyRow)
	{
		newRow = row + 3;
		tableSLFSch112A = document.Sections[1].Tables[60];

		if (row < sprCG112A_Sheet1.NonEmptyRowCount - 1)
			tableSLFSch112A.AddRow(true, true);


		//Add values to Sch112A table 
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 6]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 7]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 8]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 9]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 10]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 11]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 12]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 13]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 14]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);

		row += 1;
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
	bookmarkNavigator.MoveToBookmark("Sch112ABF");
	bookmarkNavigator.InsertText(txtTot112ABef23July.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("Sch112AAF");
	bookmarkNavigator.InsertText(txtTot112AAft23July.Text).ApplyCharacterFormat(characterformat);
	
	int rownum;
	int rw;
	rw = sprCG115AD_Sheet1.NonEmptyRowCount - 1;
	row = 0;

	while (row <= rw)
	{
		newRow = row + 3;
		tableSLFSch112A = document.Sections[1].Tables[62];

		if (row < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
			tableSLFSch112A.AddRow(true, true);

		//Add values to Sch115AD table 
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 6]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 7]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 8]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 9]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 10]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 11]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 12]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 13]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 14]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);

		row += 1;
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
	bookmarkNavigator.MoveToBookmark("Sch115ADBF");
	bookmarkNavigator.InsertText(txtTot115ADBef23July.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("Sch115ADAF");
	bookmarkNavigator.InsertText(txtTot115ADAft23July.Text).ApplyCharacterFormat(characterformat);

	rw = sprVDA_Sheet1.NonEmptyRowCount - 1;
	row = 0;


	while (row <= rw)
	{
		newRow = row + 3;
		tableSLFSch112A = document.Sections[1].Tables[64];

		if (row < sprVDA_Sheet1.NonEmptyRowCount - 1)
			tableSLFSch112A.AddRow(true, true);

		//Add values to VDA table 
		rownum = row + 1;
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText(rownum.ToString()).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
		((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 6]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);


		row += 1;
	}
	bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
	bookmarkNavigator.InsertText(txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
	bookmarkNavigator.InsertText(txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);

	bookmarkNavigator.MoveToBookmark("SchTPSA1");
	bookmarkNavigator.InsertText(txtAmtPrimaryAdjUs92CE_2A.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA2");
	bookmarkNavigator.InsertText(txtAdditionalIncTax18PercAbove.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA3");
	bookmarkNavigator.InsertText(txtSurcharge12Perc.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA4");
	bookmarkNavigator.InsertText(txtHealthEducationCess.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA5");
	bookmarkNavigator.InsertText(txtTotalAdditionalTax.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA6");
	bookmarkNavigator.InsertText(txtTaxesPaid.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("SchTPSA7");
	bookmarkNavigator.InsertText(txtNetTaxPayable.Text).ApplyCharacterFormat(characterformat);

	if (sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount > 0)
	{
		bookmarkNavigator.MoveToBookmark("SchTPSA5D1");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D1");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D1");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D1");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D1");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("SchTPSA5D2");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D2");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D2");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D2");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D2");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("SchTPSA5D3");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D3");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D3");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D3");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D3");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("SchTPSA5D4");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D4");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D4");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[3, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D4");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D4");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("SchTPSA5D5");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D5");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D5");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[4, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D5");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[4, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D5");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("SchTPSA5D6");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA6D6");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA7D6");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[5, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA8D6");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTPSA9D6");
		bookmarkNavigator.InsertText(sprTPSAPaymentDetails_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);






	}

	if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
	{
		rw = spr80GGC_Sheet1.NonEmptyRowCount - 1;

		row = 0;

		while (row <= rw)
		{
			newRow = row + 4;
			tableSLFSch112A = document.Sections[1].Tables[67];

			if (row < spr80GGC_Sheet1.NonEmptyRowCount - 1)
				tableSLFSch112A.AddRow(true, true);

			//Add values to 80GGC table 

			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

			row += 1;
		}

		bookmarkNavigator.MoveToBookmark("txt80GGCCash");
		bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt80GGCOther");
		bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
		bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
		bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
	}

	if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
	{
		rw = sprSch80IAC_Sheet1.NonEmptyRowCount - 1;

		row = 0;

		while (row <= rw)
		{
			newRow = row + 3;
			tableSLFSch112A = document.Sections[1].Tables[69];

			if (row < sprSch80IAC_Sheet1.NonEmptyRowCount - 1)
				tableSLFSch112A.AddRow(true, true);

			//Add values to 80IAC table

			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(sprSch80IAC_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(sprSch80IAC_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(sprSch80IAC_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(sprSch80IAC_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(sprSch80IAC_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);

			row += 1;
		}
	}

	if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
	{
		rw = sprsch80LA_Sheet1.NonEmptyRowCount - 1;

		row = 0;

		while (row <= rw)
		{
			newRow = row + 3;
			tableSLFSch112A = document.Sections[1].Tables[70];

			if (row < sprsch80LA_Sheet1.NonEmptyRowCount - 1)
				tableSLFSch112A.AddRow(true, true);

			//Add values to 80LA table 

			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 1]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 2]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 3]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 4]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 5]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 6]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
			((Syncfusion.DocIO.DLS.WTextBody)tableSLFSch112A[newRow, 7]).AddParagraph().AppendText(sprsch80LA_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

			row += 1;
		}

		bookmarkNavigator.MoveToBookmark("txtsch80LATotal");
		bookmarkNavigator.InsertText(txtsch80LATotal.Text).ApplyCharacterFormat(characterformat);
	}
	#region 115TD

	bookmarkNavigator.MoveToBookmark("txt115TD_1");
	bookmarkNavigator.InsertText(txt115TD_1.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_2");
	bookmarkNavigator.InsertText(txt115TD_2.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_3");
	bookmarkNavigator.InsertText(txt115TD_3.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_4i");
	bookmarkNavigator.InsertText(txt115TD_4i.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_4ii");
	bookmarkNavigator.InsertText(txt115TD_4ii.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_4iii");
	bookmarkNavigator.InsertText(txt115TD_4iii.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_4iv");
	bookmarkNavigator.InsertText(txt115TD_4iv.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_5");
	bookmarkNavigator.InsertText(txt115TD_5.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_6");
	bookmarkNavigator.InsertText(txt115TD_6.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_7");
	bookmarkNavigator.InsertText(txt115TD_7.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_8");
	bookmarkNavigator.InsertText(txt115TD_8.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_9");
	bookmarkNavigator.InsertText(txt115TD_9.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_10");
	bookmarkNavigator.InsertText(txt115TD_10.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_11");
	bookmarkNavigator.InsertText(txt115TD_11.Text).ApplyCharacterFormat(characterformat);
	bookmarkNavigator.MoveToBookmark("txt115TD_12");
	bookmarkNavigator.InsertText(txt115TD_12.Text).ApplyCharacterFormat(characterformat);



	if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
	{
		bookmarkNavigator.MoveToBookmark("txt115TD_13Date1");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BankName1");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BSR1");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13SRN1");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13Amt1");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("txt115TD_13Date2");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BankName2");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BSR2");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13SRN2");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13Amt2");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);

		bookmarkNavigator.MoveToBookmark("txt115TD_13Date3");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BankName3");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13BSR3");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13SRN3");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("txt115TD_13Amt3");
		bookmarkNavigator.InsertText(spr115TDPaymentDetails_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
		
	}
	#endregion
}
}
}

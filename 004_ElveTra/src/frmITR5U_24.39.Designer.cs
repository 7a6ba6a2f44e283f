using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		private void WordSI(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, 
						    ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref WordDocument document)
		{
			i = 0;
			Syncfusion.DocIO.DLS.IWTable table;
			while ((i <= checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)))
			{
				j = (i + 2);
				table = document.Sections[0].Tables[125];
				if ((i < checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)))
				{
					table.AddRow(true, true);
				}

				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[j, 1].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				table[j, 2].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				table[j, 3].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				table[j, 4].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);

				i = (i + 1);
			}

			bookmarkNavigator.MoveToBookmark("SchSIIncomeTot");
			bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchSITaxTot");
			bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchIFpartner");
			bookmarkNavigator.InsertText(txtNumberOfFirms.Text).ApplyCharacterFormat(characterformat);

			if ((sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0))
			{
				i = 0;
				while ((i <= checked(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)))
				{
					j = (i + 2);
					table = document.Sections[0].Tables[129];

					if ((i < checked(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)))
					{
						table.AddRow(true, true);
					}

					table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
					table[j, 1].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
					table[j, 2].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
					table[j, 3].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
					table[j, 4].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
					table[j, 5].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
					table[j, 6].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
					table[j, 7].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);

					i = (i + 1);
				}
			}


			bookmarkNavigator.MoveToBookmark("SchIFTot1");
			bookmarkNavigator.InsertText(txtTotalAmtOfShare.Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchIFTot2");
			bookmarkNavigator.InsertText(txtCapitalBalance.Text).ApplyCharacterFormat(characterformat);

			i = 0;
			Syncfusion.DocIO.DLS.IWTable table3;
			while ((i <= checked(sprPTI_Sheet1.NonEmptyRowCount - 1)))
			{
				j = (i + 2);
				table3 = document.Sections[0].Tables[137];

				if ((i < checked(sprPTI_Sheet1.NonEmptyRowCount - 1)))
				{
					table3.AddRow(true, true);
				}

				table3[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				table3[j, 1].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				table3[j, 2].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				table3[j, 3].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				table3[j, 4].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				table3[j, 5].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				table3[j, 6].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table3[j, 7].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table3[j, 8].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table3[j, 9].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);

				i = (i + 1);

			}

			i = 0;
			Syncfusion.DocIO.DLS.IWTable table4;
			while ((i <= checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)))
			{
				j = (i + 3);
				table4 = document.Sections[0].Tables[139];

				if ((i > checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)))
				{
					table4.AddRow(true, true);
				}

				table4[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				table4[j, 1].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				table4[j, 2].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				table4[j, 3].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				table4[j, 4].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				table4[j, 5].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table4[j, 6].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table4[j, 7].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table4[j, 8].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);

				i = (i + 1);
			}
		}

		private void WordIT_TDS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, 
							    ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref WordDocument document)
		{
		int i;
		int j;
		i = 0;
		Syncfusion.DocIO.DLS.IWTable table0;
		while ((i <= checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)))
		{
			j = (i + 4);
			table0 = document.Sections[0].Tables[148];
			if ((i < checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)))
			{
				table0.AddRow(true, true);
			}

			table0[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
			table0[j, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			table0[j, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			table0[j, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			table0[j, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			table0[j, 5].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);

			i = (i + 1);
		}

		i = 0;
		Syncfusion.DocIO.DLS.IWTable table1;
		while ((i <= checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1)))
		{
			j = (i + 5);
			table1 = document.Sections[0].Tables[149];
			if ((i < checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1)))
			{
				table1.AddRow(true, true);
			}

			table1[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
			table1[j, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			table1[j, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			table1[j, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			table1[j, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			table1[j, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			table1[j, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			table1[j, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			table1[j, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			table1[j, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			table1[j, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			table1[j, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
			table1[j, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			table1[j, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
			table1[j, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
			table1[j, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
			table1[j, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);

			i = (i + 1);
		}

		i = 0;
		Syncfusion.DocIO.DLS.IWTable table2;
		while ((i <= checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1)))
		{
			j = (i + 5);
			table2 = document.Sections[0].Tables[150];
			if ((i < checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1)))
			{
				table2.AddRow(true, true);
			}

			table2[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
			table2[j, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			table2[j, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			table2[j, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			table2[j, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			table2[j, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			table2[j, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			table2[j, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			table2[j, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			table2[j, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			table2[j, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			table2[j, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
			table2[j, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			table2[j, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
			table2[j, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
			table2[j, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
			table2[j, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
			table2[j, 17].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);

			i = (i + 1);
		}

		i = 0;

		while ((i <= checked(sprTCS_Sheet1.NonEmptyRowCount - 1)))
		{
			j = (i + 5);
			Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[151];
			if ((i < checked(sprTCS_Sheet1.NonEmptyRowCount - 1)))
			{
				table.AddRow(true, true);
			}

			table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
			table[j, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			table[j, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			table[j, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			table[j, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			table[j, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			table[j, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			table[j, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			table[j, 8].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			table[j, 9].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			table[j, 10].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			table[j, 11].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);

			i = (i + 1);

		}
		}
	}
}

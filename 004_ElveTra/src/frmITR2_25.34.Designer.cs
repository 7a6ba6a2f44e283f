using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			short a = 0;
			short Colcount = 0;
			double STCGCol11 = 0;
			double STCGCol12 = 0;
			double STCGCol13 = 0;
			double STCGCol21 = 0;
			double STCGCol22 = 0;
			double STCGCol31 = 0;
			double STCGCol32 = 0;
			double STCGCol41 = 0;
			double STCGCol42 = 0;
			double STCGCol43 = 0;
			double LTCGCol11 = 0;
			double LTCGCol12 = 0;
			double LTCGCol13 = 0;
			double LTCGCol21 = 0;
			double LTCGCol22 = 0;
			double LTCGCol23 = 0;
			double LTCGCol24 = 0;
			double LTCGCol31 = 0;
			double LTCGCol32 = 0;
			double LTCGCol33 = 0;
			double LTCGCol41 = 0;
			double LTCGCol42 = 0;
			double LTCGCol51 = 0;
			double LTCGCol52 = 0;
			double LTCGCol53 = 0;
			double LTCGCol54 = 0;
			double LTCGCol55 = 0;

			Colcount = Convert.ToInt16(sprSTCGLand_Sheet1.ColumnCount - 1);
			for (a = 4; a <= Colcount; a++)
			{
				STCGCol11 = Convert.ToDouble(STCGCol11 + Conversion.Val(sprSTCGLand_Sheet1.Cells[2, a].Text));
				STCGCol12 = Convert.ToDouble(STCGCol12 + Conversion.Val(sprSTCGLand_Sheet1.Cells[3, a].Text));
				STCGCol13 = Convert.ToDouble(STCGCol13 + Conversion.Val(sprSTCGLand_Sheet1.Cells[4, a].Text));

				STCGCol21 = Convert.ToDouble(STCGCol21 + Conversion.Val(sprSTCGLand_Sheet1.Cells[6, a].Text));
				STCGCol22 = Convert.ToDouble(STCGCol22 + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, a].Text));
				STCGCol31 = Convert.ToDouble(STCGCol31 + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, a].Text));
				STCGCol32 = Convert.ToDouble(STCGCol32 + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, a].Text));

				STCGCol41 = Convert.ToDouble(STCGCol41 + Conversion.Val(sprSTCGLand_Sheet1.Cells[10, a].Text));
				STCGCol42 = Convert.ToDouble(STCGCol42 + Conversion.Val(sprSTCGLand_Sheet1.Cells[11, a].Text));
				STCGCol43 = Convert.ToDouble(STCGCol43 + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, a].Text));

			}
			bookmarkNavigator.MoveToBookmark("SchCGA1a1");
			bookmarkNavigator.InsertText(STCGCol11.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1a2");
			bookmarkNavigator.InsertText(STCGCol12.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1a3");
			bookmarkNavigator.InsertText(STCGCol13.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1b1");
			bookmarkNavigator.InsertText(STCGCol21.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1b2");
			bookmarkNavigator.InsertText(STCGCol22.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1b3");
			bookmarkNavigator.InsertText(STCGCol31.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1b4");
			bookmarkNavigator.InsertText(STCGCol32.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1c");
			bookmarkNavigator.InsertText(STCGCol41.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1d");
			bookmarkNavigator.InsertText(STCGCol42.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA1e");
			bookmarkNavigator.InsertText(STCGCol43.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1);

			for (a = 0; a <= Colcount; a++)
			{
				short srl = Convert.ToInt16(a + 1);
				IWTable tbl = document.Sections[0].Tables[13] as IWTable;

				if (a < sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1)
				{
					tbl.AddRow();
				}

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCG2a");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b1");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b3");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b4");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2d");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCG2anew");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b1new");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b2new");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b3new");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[6, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2b4new");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2cnew");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG2dnew");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA2e");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCGA3a");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA3ai");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA3aii");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA3b");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4a1a");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4a1b");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4a1c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4a2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4a3");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4b1");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4b2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4b3");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4b4");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG4d");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA4e");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5a1a");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5a1b");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5a1c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[35, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5a2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5a3");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5b1");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5b2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5b3");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5b4");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5d");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[44, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA5e");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			if (Operators.CompareString(sprSTCG_Sheet1.Cells[48, 4].Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchCGA6aYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			else if (Operators.CompareString(sprSTCG_Sheet1.Cells[48, 4].Text, "No", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchCGA6aNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			else if (Operators.CompareString(sprSTCG_Sheet1.Cells[48, 4].Text, "NA", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchCGA6aNotAPP");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			Colcount = Convert.ToInt16(sprSTCG1_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				short srl = Convert.ToInt16(a + 2);
				IWTable tbl = document.Sections[0].Tables[15] as IWTable;

				if (a < sprSTCG1_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCG6b");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA6TotAmt");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA7");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA7a");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA7a2");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[54, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA7b");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA7c");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA8a");
			bookmarkNavigator.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA8b");
			bookmarkNavigator.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGAA");
			bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGA9");
			bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprSTCG2_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				short srl = Convert.ToInt16(a + 3);
				IWTable tbl = document.Sections[0].Tables[17] as IWTable;

				if (a < sprSTCG2_Sheet1.NonEmptyRowCount - 1)
				{
					tbl.AddRow();
				}
				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 9] as WTextBody).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[a, 9].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			//'--------------------------->LTCG Start

			LTCGCol11 = 0;
			LTCGCol12 = 0;
			LTCGCol13 = 0;
			LTCGCol21 = 0;
			LTCGCol22 = 0;
			LTCGCol23 = 0;
			LTCGCol24 = 0;
			LTCGCol31 = 0;
			LTCGCol32 = 0;
			LTCGCol33 = 0;
			LTCGCol41 = 0;
			LTCGCol42 = 0;
			LTCGCol51 = 0;
			LTCGCol52 = 0;
			LTCGCol53 = 0;
			LTCGCol54 = 0;
			LTCGCol55 = 0;

			Colcount = Convert.ToInt16(sprLTCGLand_Sheet1.ColumnCount - 1);
			for (a = 4; a <= Colcount; a++)
			{
				LTCGCol11 = Convert.ToDouble(LTCGCol11 + Conversion.Val(sprLTCGLand_Sheet1.Cells[2, a].Text));
				LTCGCol12 = Convert.ToDouble(LTCGCol12 + Conversion.Val(sprLTCGLand_Sheet1.Cells[3, a].Text));
				LTCGCol13 = Convert.ToDouble(LTCGCol13 + Conversion.Val(sprLTCGLand_Sheet1.Cells[4, a].Text));

				LTCGCol22 = Convert.ToDouble(LTCGCol22 + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, a].Text));
				LTCGCol21 = Convert.ToDouble(LTCGCol21 + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, a].Text));
				LTCGCol23 = Convert.ToDouble(LTCGCol23 + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, a].Text));
				LTCGCol24 = Convert.ToDouble(LTCGCol24 + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, a].Text));
				LTCGCol31 = Convert.ToDouble(LTCGCol31 + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, a].Text));
				LTCGCol32 = Convert.ToDouble(LTCGCol32 + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, a].Text));
				LTCGCol33 = Convert.ToDouble(LTCGCol33 + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, a].Text));
				LTCGCol41 = Convert.ToDouble(LTCGCol41 + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, a].Text));
				LTCGCol42 = Convert.ToDouble(LTCGCol42 + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, a].Text));

				LTCGCol51 = Convert.ToDouble(LTCGCol51 + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, a].Text));
				LTCGCol52 = Convert.ToDouble(LTCGCol52 + Conversion.Val(sprLTCGLand_Sheet1.Cells[16, a].Text));
				LTCGCol53 = Convert.ToDouble(LTCGCol53 + Conversion.Val(sprLTCGLand_Sheet1.Cells[18, a].Text));
				LTCGCol54 = Convert.ToDouble(LTCGCol54 + Conversion.Val(sprLTCGLand_Sheet1.Cells[19, a].Text));
				LTCGCol55 = Convert.ToDouble(LTCGCol55 + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, a].Text));
			}
			bookmarkNavigator.MoveToBookmark("SchCGB1a1");
			bookmarkNavigator.InsertText(LTCGCol11.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1a2");
			bookmarkNavigator.InsertText(LTCGCol12.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1a3");
			bookmarkNavigator.InsertText(LTCGCol13.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b12");
			bookmarkNavigator.InsertText(LTCGCol21.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b1");
			bookmarkNavigator.InsertText(LTCGCol22.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b2");
			bookmarkNavigator.InsertText(LTCGCol23.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b3");
			bookmarkNavigator.InsertText(LTCGCol24.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b4");
			bookmarkNavigator.InsertText(LTCGCol31.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1b4a");
			bookmarkNavigator.InsertText(LTCGCol32.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1ca");
			bookmarkNavigator.InsertText(LTCGCol41.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1c");
			bookmarkNavigator.InsertText(LTCGCol33.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1d");
			bookmarkNavigator.InsertText(LTCGCol42.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1e");
			bookmarkNavigator.InsertText(LTCGCol51.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1ea");
			bookmarkNavigator.InsertText(LTCGCol52.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1eia");
			bookmarkNavigator.InsertText(LTCGCol53.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1eib");
			bookmarkNavigator.InsertText(LTCGCol54.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB1eii");
			bookmarkNavigator.InsertText(LTCGCol55.ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1);

			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 1;
				IWTable tbl = document.Sections[0].Tables[19] as IWTable;

				if (a < sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1)
				{
					tbl.AddRow();
				}
				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCGB2a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2b1");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2b2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2b3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2b4");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2d");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB2e");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCG3ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b1");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b1ia");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b2iia");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b4");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b4a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3ca");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3d");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b1ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b1iia");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b2ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b2iiaii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b3ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[17, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b4ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3b4aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[19, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3ciia");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[21, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3dii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3e");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3ei");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3eii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3ea");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3f");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3g");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB3h");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3biii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[35, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3biv");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3d");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3bi2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[33, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3bii2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3biii2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[35, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3biv2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[36, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3c2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[37, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3d2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[38, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3e");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3ei");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCG3ii3eii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4ci");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB4cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCGB5a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[64, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[66, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5aiii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[69, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[70, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5biii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[71, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[72, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5ci");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[73, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[74, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB5ciii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[75, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCGB6a1a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[78, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a1b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[79, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a1c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[80, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[81, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[82, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b1");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[84, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[85, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[86, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b4");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[87, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[88, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6d");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a2a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[78, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a2b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[79, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6a2c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[80, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6aii2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[81, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6aii3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[82, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b1ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[84, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b2ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[85, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b3ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[86, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6b4ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[87, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[88, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6dii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6e");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6ei");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6eii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[92, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB6eiii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[93, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCGB7a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[105, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[107, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[108, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[109, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[110, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[111, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[112, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7ci");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[113, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB7cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[114, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchCGB8a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[116, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8ai");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[117, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[118, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[119, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[120, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[121, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[122, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8ci");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[123, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGB8cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[124, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			bookmarkNavigator.MoveToBookmark("SchLTCG9a1a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[127, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a1b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[128, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a1c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[129, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[130, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[131, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b1");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[133, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[134, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b3");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[135, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b4");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[136, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9c");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[137, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9d");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[138, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a1aii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[127, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a1bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[128, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a1cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[129, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a2ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[130, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9a3ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[131, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b1ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[133, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b2ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[134, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b3ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[135, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9b4ii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[136, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9cii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[137, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9dii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[138, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9e");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[139, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9ei");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[140, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG9eii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[141, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			if (Operators.CompareString(sprLTCG_Sheet1.Cells[142, 4].Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchLTCG10aYes");
				bookmarkNavigator.InsertText("v").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			else if (Operators.CompareString(sprLTCG_Sheet1.Cells[142, 4].Text, "No", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchLTCG10aNo");
				bookmarkNavigator.InsertText("v").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			else if (Operators.CompareString(sprLTCG_Sheet1.Cells[142, 4].Text, "NA", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchLTCG10aNA");
				bookmarkNavigator.InsertText("v").ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			Colcount = Convert.ToInt16(sprDeduct7_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[23] as IWTable;

				if (a < sprDeduct7_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(FormatRoman((a + 1), 2)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchLTCG10B");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[144, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG10Bi");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[145, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG10Bii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[146, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG10Totamt");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[147, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG10Totamti");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[148, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCG10Totamtii");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[149, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[150, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11a");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[151, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11a1");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[152, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11a2");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[153, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11a21");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[154, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB11b");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[155, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB12a");
			bookmarkNavigator.InsertText(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text).ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB12b");
			bookmarkNavigator.InsertText(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text).ToString()).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGBA");
			bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[157, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGB13");
			bookmarkNavigator.InsertText(txtTotalLTCG.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchLTCGC");
			bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGc2");
			bookmarkNavigator.InsertText(txttotVDA.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGc3");
			bookmarkNavigator.InsertText(txtCGC3.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprDeduct8_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[25] as IWTable;

				if (a < sprDeduct8_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(FormatRoman((a + 1), 2)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 2].Text + " " + sprDeduct8_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 9] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 10] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 11] as WTextBody).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[a, 9].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			Colcount = Convert.ToInt16(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[28] as IWTable;

				if (a < sprCGDeduction54_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCGDed54");
			bookmarkNavigator.InsertText(txtTotalDeduction54.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[29] as IWTable;

				if (a < sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCGDed54B");
			bookmarkNavigator.InsertText(txtTotalDeduction54B.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[30] as IWTable;

				if (a < sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
			bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
			bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			Colcount = Convert.ToInt16(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[31] as IWTable;

				if (a < sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCGDed54F");
			bookmarkNavigator.InsertText(txtTotalDeduction54F.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[33] as IWTable;

				if (a < sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 0] as WTextBody).AddParagraph().AppendText(Convert.ToString(a + 1)).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 1] as WTextBody).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 2] as WTextBody).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			bookmarkNavigator.MoveToBookmark("SchCGDed115F");
			bookmarkNavigator.InsertText(txtTotalDeduction115F.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			bookmarkNavigator.MoveToBookmark("SchCGGTotDed");
			bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat((WCharacterFormat)characterformat);

			Colcount = Convert.ToInt16(sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 4;
				IWTable tbl = document.Sections[0].Tables[35] as IWTable;

				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 8] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 9] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 10] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 11] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 9].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 12] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 10].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 13] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 11].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 14] as WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[a, 12].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}

			Colcount = Convert.ToInt16(sprSetOffCY_Sheet1.NonEmptyRowCount - 1);
			for (a = 0; a <= Colcount; a++)
			{
				int srl = a + 2;
				IWTable tbl = document.Sections[0].Tables[37] as IWTable;

				if (a < sprSetOffCY_Sheet1.NonEmptyRowCount - 1)
					tbl.AddRow();

				(tbl[srl, 3] as WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 4] as WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 5] as WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 6] as WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
				(tbl[srl, 7] as WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat((WCharacterFormat)characterformat);
			}
		}
	}
}

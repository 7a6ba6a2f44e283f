/*
 * Fills the form's grid sheets from one shared schedule table when the form loads. The Load
 * handler first sets the window title from the assessee data. It then runs 25 near-identical
 * blocks, each of which filters TPITRMod1.dtScheduleSH_AL by a SchType ('SH' or 'AL') and a
 * SchName, and copies the matching rows into one sheet. The counter i and the row array drSch are
 * reused by every block, so each block must reset i to 0 before its loop. Field SchColN always
 * lands in grid column N-1. Whether a cell is written through Text or Value is set column by
 * column within each block.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra;

[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]public partial class frmITR6_Oth : System.Windows.Forms.Form
{
	/// <summary>
	/// Runs once as the form's Load handler, so every sheet is filled before the user sees the
	/// form. It returns nothing and only writes to the grids. The TPITRMod1 tables must already be
	/// populated before this form is shown.
	/// </summary>
	private void frmITR6_Oth_Load(object sender, EventArgs e)
	{
		// Rows[0] must exist in dtAssesseeInfo; with no rows, indexing it throws before any sheet
		// is filled. strAY and the assessee name are joined into the title with fixed literal text
		// around them.
		Text = "GalreRen IT " + TPITRMod1.strAY + " ITR-6 " + TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString();
		// Called with 0 before any data is copied, so whatever it changes on the sheets is in
		// place before rows are added.
		SetSpreadWidth(0);
		// drSch holds the result of the current block's Select and is replaced by each block. i is
		// the target grid row within the current sheet.
		DataRow[] drSch;
		int i;

		// Select returns an empty array when no row matches. In that case the loop body never runs
		// and the sheet keeps its designer row count and contents. The string literals in the
		// filter must match the stored SchType and SchName exactly.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			// Adds one row whenever the cursor reaches the sheet's last row, so a spare row stays
			// below the data. For example, with a starting RowCount of 1 and 3 matching rows: i=0
			// grows it to 2, i=1 to 3, and i=2 to 4. The result is 3 filled rows plus 1 empty row.
			// With a starting RowCount of 5 and 3 matching rows, the test never passes and the
			// sheet stays at 5.
			if (i >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1)
			{
				sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1;
			}

			// SchCol1 goes to column 0 and each later field shifts by one. Calling ToString on a
			// DBNull field gives an empty string, so missing values show as blank cells rather
			// than failing. A field name absent from the table throws instead.
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			// Columns 1 and 2 of this sheet are written through Value, while the rest use Text.
			// When adding or moving a column, keep that column's existing property, because the
			// two are separate paths into the cell.
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			// The loop only writes rows 0 through n-1 for n matching rows. Cells already present
			// in rows below them are left unchanged.
			i += 1;
		}

		// Resetting i to 0 here is what makes this sheet start at its own first row. Without it,
		// writing would begin at the previous sheet's row count. The layout of ten columns, with
		// Value in columns 1 and 2, is the same as the previous block.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1)
			{
				sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;
			}

			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			i += 1;
		}

		// Twelve fields are read here, so SchCol11 and SchCol12 must exist in the table. Column 10
		// is another Value column, besides columns 1 and 2.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1)
			{
				sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;
			}

			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			// Only this column and columns 1 and 2 of this sheet use Value. Column 11 returns to
			// Text.
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Value = drSchData["SchCol11"].ToString();
			sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Text = drSchData["SchCol12"].ToString();
			i += 1;
		}

		// Eleven fields are copied here. Unlike the twelve-column sheet above, its last column,
		// 10, is written through Text.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsSHEndPreviousYearSU_Sheet1.RowCount - 1)
			{
				sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1;
			}

			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprDtlsSHEndPreviousYearSU_Sheet1.Cells[i, 10].Text = drSchData["SchCol11"].ToString();
			i += 1;
		}

		// Same eleven-column layout as the previous block: Value in columns 1 and 2, Text
		// everywhere else.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount - 1)
			{
				sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1;
			}

			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells[i, 10].Text = drSchData["SchCol11"].ToString();
			i += 1;
		}

		// Same twelve-column layout as the earlier block, with Value in columns 1, 2 and 10. This
		// is the last block that filters on SchType 'SH'.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount - 1)
			{
				sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount += 1;
			}

			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 10].Value = drSchData["SchCol11"].ToString();
			sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells[i, 11].Text = drSchData["SchCol12"].ToString();
			i += 1;
		}

		// From here on the filter uses SchType 'AL' against the same table. Only five fields are
		// read, and only the last one, column 4, goes through Value.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsBldLandResHouseUC_Sheet1.RowCount - 1)
			{
				sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1;
			}

			sprDtlsBldLandResHouseUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsBldLandResHouseUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsBldLandResHouseUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsBldLandResHouseUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsBldLandResHouseUC_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			i += 1;
		}

		// Same five-column pattern as the block above, differing only in SchName and target sheet.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsBldLandNotResHouseUC_Sheet1.RowCount - 1)
			{
				sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1;
			}

			sprDtlsBldLandNotResHouseUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsBldLandNotResHouseUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsBldLandNotResHouseUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsBldLandNotResHouseUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsBldLandNotResHouseUC_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			i += 1;
		}

		// Twelve columns, with Value used on every third one (1, 4, 7 and 10) and Text on the
		// rest.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsListedEquitySharesUC_Sheet1.RowCount - 1)
			{
				sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1;
			}

			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 7].Value = drSchData["SchCol8"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 10].Value = drSchData["SchCol11"].ToString();
			sprDtlsListedEquitySharesUC_Sheet1.Cells[i, 11].Text = drSchData["SchCol12"].ToString();
			i += 1;
		}

		// Thirteen columns, all written through Text, so no cell in this sheet receives its value
		// through Value.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsUnListedEquitySharesUC_Sheet1.RowCount - 1)
			{
				sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1;
			}

			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 10].Text = drSchData["SchCol11"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 11].Text = drSchData["SchCol12"].ToString();
			sprDtlsUnListedEquitySharesUC_Sheet1.Cells[i, 12].Text = drSchData["SchCol13"].ToString();
			i += 1;
		}

		// This is the widest sheet, with fourteen fields, so the table must carry at least SchCol1
		// through SchCol14. Every row that any block selects will be read only up to the columns
		// its own block names.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsOtherSecuritiesUC_Sheet1.RowCount - 1)
			{
				sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1;
			}

			// In this sheet the first column is a Value column, as are columns 2 and later ones
			// noted below. Most other sheets start with Text.
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			// Column 2 is the only other Value column in this sheet. Columns 3 through 13 are all
			// Text.
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 10].Text = drSchData["SchCol11"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 11].Text = drSchData["SchCol12"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 12].Text = drSchData["SchCol13"].ToString();
			sprDtlsOtherSecuritiesUC_Sheet1.Cells[i, 13].Text = drSchData["SchCol14"].ToString();
			i += 1;
		}

		// Seven columns: Value in 1, 2, 5 and 6, and Text in 0, 3 and 4.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount - 1)
			{
				sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1;
			}

			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			i += 1;
		}

		// Eight columns. It follows the previous layout but adds column 7, which is also written
		// through Value.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsLoansAdvancesUC_Sheet1.RowCount - 1)
			{
				sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1;
			}

			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			sprDtlsLoansAdvancesUC_Sheet1.Cells[i, 7].Value = drSchData["SchCol8"].ToString();
			i += 1;
		}

		// Six columns. The first and last (0 and 5) use Value, and the middle four use Text.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsVehiclestransportUC_Sheet1.RowCount - 1)
			{
				sprDtlsVehiclestransportUC_Sheet1.RowCount += 1;
			}

			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsVehiclestransportUC_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			i += 1;
		}

		// Same six-column pattern as the block above: Value at both ends, Text in columns 1
		// through 4.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount - 1)
			{
				sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1;
			}

			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			i += 1;
		}

		// Eight columns with the same property pattern as the earlier loans block: Value in 1, 2,
		// 5, 6 and 7.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsLiabilitiesUC_Sheet1.RowCount - 1)
			{
				sprDtlsLiabilitiesUC_Sheet1.RowCount += 1;
			}

			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			sprDtlsLiabilitiesUC_Sheet1.Cells[i, 7].Value = drSchData["SchCol8"].ToString();
			i += 1;
		}

		// The remaining blocks read sheets whose names end in SU. This one has seven columns, with
		// Text in 0 through 3 and Value in 4 through 6.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsBldLandResHouseSU_Sheet1.RowCount - 1)
			{
				sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1;
			}

			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsBldLandResHouseSU_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			i += 1;
		}

		// Seven columns like the block above, except the last one, 6, is written through Text
		// rather than Value.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsBldLandNotResHouseSU_Sheet1.RowCount - 1)
			{
				sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1;
			}

			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsBldLandNotResHouseSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			i += 1;
		}

		// Nine columns, with only column 5 written through Value.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsLoansAdvancesSU_Sheet1.RowCount - 1)
			{
				sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1;
			}

			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsLoansAdvancesSU_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			i += 1;
		}

		// Seven columns, using the same Value positions (1, 2, 5 and 6) as the other capital
		// contribution sheet.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsCapitalContributionSU_Sheet1.RowCount - 1)
			{
				sprDtlsCapitalContributionSU_Sheet1.RowCount += 1;
			}

			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsCapitalContributionSU_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			i += 1;
		}

		// Ten columns, with Value only in columns 2 and 7.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount - 1)
			{
				sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1;
			}

			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 5].Text = drSchData["SchCol6"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 7].Value = drSchData["SchCol8"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells[i, 9].Text = drSchData["SchCol10"].ToString();
			i += 1;
		}

		// Eight columns: Value in 0, 5 and 6, and Text in the rest.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsVehiclestransportSU_Sheet1.RowCount - 1)
			{
				sprDtlsVehiclestransportSU_Sheet1.RowCount += 1;
			}

			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			sprDtlsVehiclestransportSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			i += 1;
		}

		// Eight columns: Value in 0, 4 and 5, and Text in the rest.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsJewelleryAcquiredSU_Sheet1.RowCount - 1)
			{
				sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1;
			}

			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 4].Value = drSchData["SchCol5"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 6].Text = drSchData["SchCol7"].ToString();
			sprDtlsJewelleryAcquiredSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			i += 1;
		}

		// Nine columns: Value in 0, 5 and 6, and Text in the rest.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsArchaeologicalCollctSU_Sheet1.RowCount - 1)
			{
				sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1;
			}

			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 0].Value = drSchData["SchCol1"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 1].Text = drSchData["SchCol2"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 2].Text = drSchData["SchCol3"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 7].Text = drSchData["SchCol8"].ToString();
			sprDtlsArchaeologicalCollctSU_Sheet1.Cells[i, 8].Text = drSchData["SchCol9"].ToString();
			i += 1;
		}

		// This is the final block. After its loop the handler ends, and no later step reads back
		// or totals what was written. It uses the same eight-column pattern as the other
		// liabilities sheet: Value in 1, 2, 5, 6 and 7.
		drSch = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'");
		i = 0;
		foreach (DataRow drSchData in drSch)
		{
			if (i >= sprDtlsLiabilitiesSU_Sheet1.RowCount - 1)
			{
				sprDtlsLiabilitiesSU_Sheet1.RowCount += 1;
			}

			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 0].Text = drSchData["SchCol1"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 1].Value = drSchData["SchCol2"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 2].Value = drSchData["SchCol3"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 3].Text = drSchData["SchCol4"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 4].Text = drSchData["SchCol5"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 5].Value = drSchData["SchCol6"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 6].Value = drSchData["SchCol7"].ToString();
			sprDtlsLiabilitiesSU_Sheet1.Cells[i, 7].Value = drSchData["SchCol8"].ToString();
			i += 1;
		}
	}
}

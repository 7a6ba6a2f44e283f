/*
 * Copies the carry-forward loss schedule from a parsed return object into the losses grid on the
 * form, with one fixed grid row per schedule section. ImportScheduleCFL goes through twenty
 * sections in a fixed order, rows 0 to 19. For each section that is present, it writes the filing
 * date and amounts into set columns of sprBfCfLosses_Sheet1. The oldest-year rows fill only two
 * columns, later years fill more, and the closing summary rows read a different detail object and
 * have no date. The method only writes cells and never clears them, so anything absent from the
 * input leaves whatever the grid already held.
 */
using System.CodeDom.Compiler;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using static BriteRex.API21.ITR6_24MainJson;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;
using Control = System.Windows.Forms.Control;
using PictureBox = System.Windows.Forms.PictureBox;
using Timer = System.Windows.Forms.Timer;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		/// <summary>
		/// Takes the return by reference but only reads from it; no member of ITR6 is assigned
		/// here. Every write addresses a cell by fixed row and column number, so the grid must
		/// already have at least 20 rows and 12 columns laid out in the matching order. Rows 0 to
		/// 13 are per-year entries read through CarryFwdLossDetail. Rows 14 to 19 are totals read
		/// through LossSummaryDetail. Column 0 is never written by this method, and column 1 is
		/// used only for filing dates.
		/// </summary>
		private void ImportScheduleCFL(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// When the whole schedule is missing, the method returns without touching the grid. No
			// row is reset to zero, so a previous import's figures stay visible.
			if (!Information.IsNothing(ITR6.ScheduleCFL))
			{
				// num holds the target row and is set explicitly before each section. A missing
				// section therefore leaves its own row as it was and never shifts later sections
				// upward. A short covers 0 to 19 and is widened to int for the Cells indexer.
				short num = 0;
				// Row 0 is the oldest year in the table. Like rows 1 to 5, it fills only the date
				// in column 1 and the amount in column 7; columns 2 to 6 and 8 to 11 of these rows
				// are not written.
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY))
				{
					// The date is written only when IsDate accepts the value. A blank or
					// unparsable filing date leaves column 1 of the row unchanged instead of
					// stopping the import. A present section is assumed to carry a non-null
					// CarryFwdLossDetail, since its members are read with no further check.
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						// ToDate turns the accepted value into a date, and GetObjectValue hands it
						// to the Format function as an object. The dd/MM/yyyy pattern then gives
						// day, month and four-digit year in that order, whatever form the source
						// used. Under .NET custom date formatting, the '/' in the pattern becomes
						// the current culture's date separator.
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					// Each amount is passed through Val and back to text, so the cell always gets
					// a plain number and never the raw source text. If the field holds text, Val
					// reads only its leading numeric part. For example, "1500" becomes 1500,
					// "12.50" becomes 12.5, "1,500" stops at the comma and becomes 1, and empty or
					// non-numeric text becomes 0. A blank amount therefore shows as 0 rather than
					// an empty cell.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 1 follows the row 0 pattern for the next year, reading
				// LossCFFromPrev8thYearFromAY. Rows 2 to 5 below do the same, each one year later:
				// 7th, 6th, 5th and 4th.
				num = 1;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					// The amount column is written even when the date check above failed, so a row
					// can show an amount with no date.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 2 reads LossCFFromPrev7thYearFromAY with the same date-plus-column-7 layout.
				num = 2;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 3 reads LossCFFromPrev6thYearFromAY with the same two-cell layout.
				num = 3;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 4 reads LossCFFromPrev5thYearFromAY with the same two-cell layout.
				num = 4;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 5 reads LossCFFromPrev4thYearFromAY and is the last row limited to the date
				// and column 7. From row 6 on, the per-year rows carry more amount columns.
				num = 5;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
				}
				// Row 6 reads LossCFFromPrev3rdYearFromAY and is the first row that writes columns
				// 2 to 5 and 8 to 10 as well as 1 and 7. Columns 6 and 11 stay unwritten for rows
				// 6 to 9.
				num = 6;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					// Columns 2 to 5 take TotalHPPTILossCF, BroughtFrwrdBusLoss,
					// AmtAdjAccOptTaxUs115BAA_115BA and BroughtFrwdBusLossSetOffDrYr, in that
					// order. Rows 7 to 13 put each of these fields in the same column, so moving
					// one column here means repeating the change in every per-year block.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					// Column 6 is skipped in this row. Column 7 takes LossFrmSpecifiedBusCF, the
					// same field rows 0 to 5 put there, so column 7 is filled for every per-year
					// row.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					// Columns 8 to 10 take LossFrmLifeInsBusUs115B, TotalSTCGPTILossCF and
					// TotalLTCGPTILossCF. The same three fields go to the same three columns in
					// rows 7 to 13.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
				}
				// Row 7 reads LossCFFromPrev2ndYearFromAY and uses the same nine-cell layout as
				// row 6.
				num = 7;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
				}
				// Row 8 reads LossCFFromPrevYrToAY with the layout of rows 6 and 7. Its member
				// name differs in pattern from the rows above, so a renamed JSON member would not
				// line up by name alone.
				num = 8;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrevYrToAY))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
				}
				// Row 9 reads LossCFCurrentAssmntYear. It is the last row that leaves columns 6
				// and 11 unwritten.
				num = 9;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF));
				}
				// Rows 10 to 13 read the members suffixed 2021 to 2024, one row each in ascending
				// order. They add columns 6 and 11 to the row 6 layout, so all of columns 1 to 11
				// are written for these rows.
				num = 10;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					// Column 6 takes LossFrmSpecBusCF, a separate member from
					// LossFrmSpecifiedBusCF in column 7. Both are written here, so the two similar
					// names must not be swapped when editing.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF));
					// Column 11 takes OthSrcLossRaceHorseCF. Before row 10, nothing in this method
					// writes this column.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
				}
				// Row 11 reads the 2022 member with exactly the eleven-cell layout of row 10.
				num = 11;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
				}
				// Row 12 reads the 2023 member with the same eleven-cell layout.
				num = 12;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
				}
				// Row 13 reads the 2024 member. It is the last per-year row and the last row that
				// can receive a filing date.
				num = 13;
				if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024))
				{
					if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
					{
						this.sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling)), "dd/MM/yyyy");
					}
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwrdBusLoss));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
				}
				// Row 14 opens the summary rows, which read LossSummaryDetail instead of
				// CarryFwdLossDetail and carry no filing date, so column 1 stays untouched for
				// rows 14 to 19. A present summary section is assumed to have a non-null
				// LossSummaryDetail, since it is read without a check.
				num = 14;
				if (!Information.IsNothing(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF));
					// In the summary rows, column 3 takes BroughtFrwdBusLossSetOffDrYr, the field
					// the per-year rows put in column 5. Columns 4 and 5 are not written for rows
					// 14 to 19.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
					// Columns 6 to 11 follow the same field order as rows 10 to 13:
					// LossFrmSpecBusCF, LossFrmSpecifiedBusCF, LossFrmLifeInsBusUs115B,
					// TotalSTCGPTILossCF, TotalLTCGPTILossCF and OthSrcLossRaceHorseCF.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
				// Row 15 reads AdjTotBFLossInBFLA with the eight-cell summary layout of row 14:
				// columns 2, 3 and 6 to 11.
				num = 15;
				if (!Information.IsNothing(ITR6.ScheduleCFL.AdjTotBFLossInBFLA))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
				// Row 16 reads CurrentAYloss with the same eight-cell summary layout.
				num = 16;
				if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentAYloss))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
				// Row 17 reads CurrentYearDistrUnitHolder and writes only four cells: columns 2,
				// 8, 9 and 10. Columns 3, 6, 7 and 11 of this row are not written.
				num = 17;
				if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalHPPTILossCF));
					// In this row, column 8 takes TotalSTCGPTILossCF, column 9 TotalLTCGPTILossCF
					// and column 10 OthSrcLossRaceHorseCF. In rows 14 to 16, 18 and 19 the same
					// three fields sit one column further right, so this row's mapping has to be
					// edited separately.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
				// Row 18 reads CurrentYearLossCF and goes back to the eight-cell summary layout of
				// rows 14 to 16.
				num = 18;
				if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearLossCF))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalLTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
				// Row 19 reads TotalLossCFSummary with the same summary layout and is the last row
				// written. No step after it uses num.
				num = 19;
				if (!Information.IsNothing(ITR6.ScheduleCFL.TotalLossCFSummary))
				{
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmLifeInsBusUs115B));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF));
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF));
					// Each value is copied as given. The method does no totalling or
					// cross-checking between rows, so any total shown in rows 14 to 19 comes
					// straight from the input and not from the per-year rows above.
					this.sprBfCfLosses_Sheet1.Cells[(int)num, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF));
				}
			}
		}
	}
}

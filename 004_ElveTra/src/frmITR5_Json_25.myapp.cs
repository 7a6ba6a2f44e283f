/*
 * Copies the current-year loss set-off schedule from a deserialized ITR5 JSON object into this
 * form's controls: an edit-flag check box, the sprCurrYearSetoff sheet and three loss-total text
 * boxes. Each income head that is present fills one fixed sheet row from 0 to 15, set-off totals
 * go to row 16 and remaining balances to row 17, and the per-head totals go to the text boxes. A
 * head that is null leaves its cells as they were. Every amount passes through Conversion.Val and
 * then Conversions.ToString, so what lands in a cell is Val's numeric reading of the value, not
 * its raw text.
 */
using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.Odbc;
using System.Data.Common;
using System.Xml.XPath;
using System.Net.Security;
using System.IO.Compression;
using MySql.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ElveTra;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Microsoft.Office.Interop.Word;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;


namespace ElveTra{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		

		#region Schedule CYLA
		/// <summary>
		/// Reads ITR5.ScheduleCYLA and writes only to controls. The sheet must already have at
		/// least 18 rows and 6 columns, because the code addresses rows 0 to 17 and columns 1 to 5
		/// directly. Column 0 is never written. In every row, column 1 takes the head's own
		/// current-year income and column 5 takes the income left after set-off. Columns 2, 3 and 4
		/// take the house property, business and other-sources losses set off against that head.
		/// </summary>
		private void ImportScheduleCYLA(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// The null test comes first so that && short-circuits before CYLAEditFlag is read.
			// Without it, a missing schedule would throw NullReferenceException. The comparison is
			// exact and case-sensitive, so "y", "N", an empty string or a null flag all fall to
			// the else branch.
			if (ITR5.ScheduleCYLA != null && ITR5.ScheduleCYLA.CYLAEditFlag =="Y"){
				// Edit flag is Y then check the box.
				CBCYLAEditFlag.Checked = true;
			}

			else{
				// This branch also runs when ScheduleCYLA itself is null. A box left checked by an
				// earlier import is therefore cleared, even though the cells below are not.
				CBCYLAEditFlag.Checked=false;
			}

			// With no schedule, everything below is skipped, and the sheet and text boxes keep
			// whatever they showed before.
			if (! (ITR5.ScheduleCYLA == null)){
				// Despite its name, this variable is only the sheet row index for the head being
				// copied. Int16 widens implicitly to the int the Cells indexer takes.
				Int16 selectedComboBoxIndex = 0;
				// Each head that is present must also carry a non-null IncCYLA, or the member
				// access throws NullReferenceException. Only the head object itself is tested.
				if (!(ITR5.ScheduleCYLA.HP == null)){
					// Conversion.Val reads a string from its start and stops at the first
					// character it cannot use. Example: "250000" becomes 250000 and then the text
					// "250000", and "1234.50" becomes "1234.5". Because Val stops at a comma,
					// "1,50,000" becomes 1, and text with no leading number becomes "0".
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
					// Row 0 skips column 2, so a house property loss is never shown as set off
					// against house property income. Likewise rows 1 to 3 skip column 3 and row 11
					// skips column 4, leaving each head's own loss column unwritten.
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
				}

				// The row numbers are fixed by the sheet's layout, not by the order of properties
				// in the JSON. Moving a block or changing a number puts values under the wrong
				// head.
				selectedComboBoxIndex = 1;
				// Business income excluding speculation goes to row 1, with column 3 left
				// untouched, as noted for row 0.
				if (!(ITR5.ScheduleCYLA.BusProfExclSpecProf == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 2;
				// Speculation income goes to row 2 and follows the same column pattern as row 1.
				if (!(ITR5.ScheduleCYLA.SpeculationIncome == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 3;
				// Specified business income goes to row 3 and follows the same column pattern as
				// rows 1 and 2.
				if (!(ITR5.ScheduleCYLA.SpecifiedBusIncome == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}
				selectedComboBoxIndex = 4;
				// From this row through row 10, and again in rows 12 to 15, all five value columns
				// 1 to 5 are written, since none of these heads is itself one of the three loss
				// sources.
				if (!(ITR5.ScheduleCYLA.STCG15Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 5;
				// Row 5 takes the same five columns as row 4.
				if (!(ITR5.ScheduleCYLA.STCG30Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 6;
				// Row 6 follows the same pattern.
				if (!(ITR5.ScheduleCYLA.STCGAppRate == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 7;
				// Row 7 follows the same pattern.
				if (!(ITR5.ScheduleCYLA.STCGDTAARate == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 8;
				// Row 8 follows the same pattern.
				if (!(ITR5.ScheduleCYLA.LTCG10Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 9;
				// Row 9 follows the same pattern.
				if (!(ITR5.ScheduleCYLA.LTCG20Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				selectedComboBoxIndex = 10;
				// Row 10 follows the same pattern.
				if (!(ITR5.ScheduleCYLA.LTCGDTAARate == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 11;
				// Row 11 writes columns 1, 2, 3 and 5 only. Column 4, the other-sources loss
				// set-off, keeps its previous content.
				if (!(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
				}
				selectedComboBoxIndex = 12;
				// Row 12 goes back to writing all five value columns.
				if (!(ITR5.ScheduleCYLA.ProfitFrmRaceHorse == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 13;
				// Row 13 follows the full five-column pattern.
				if (!(ITR5.ScheduleCYLA.IncOSDTAA == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 14;
				// The STCG20Per head is placed at row 14, after IncOSDTAA, rather than beside the
				// other short-term gain rows 4 to 7. The index, not the name, decides where it
				// appears.
				if (!(ITR5.ScheduleCYLA.STCG20Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 15;
				// Row 15 is the last per-head row. Rows 16 and 17 below are addressed with literal
				// indices.
				if (!(ITR5.ScheduleCYLA.LTCG12_5Per == null)){
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 1].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[selectedComboBoxIndex, 5].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff));
				}

				selectedComboBoxIndex = 16;
				// The index is set to 16 here but this block does not use it. These totals go to
				// text boxes, not to the sheet.
				if (!(ITR5.ScheduleCYLA.TotalCurYr == null)){
					// These three boxes show each loss type's full current-year amount. Row 17
					// below shows what remains of it after set-off.
					txtHPLoss.Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
					txtBPLoss.Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalCurYr.TotBusLoss));
					txtOSLoss.Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
				}

				// Row 16 gets only columns 2 to 4, the total of each loss type set off across all
				// heads. Its columns 1 and 5 keep their previous content.
				if (!(ITR5.ScheduleCYLA.TotalLossSetOff == null)){
					sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
				}

				if (!(ITR5.ScheduleCYLA.LossRemAftSetOff == null)){
					// Row 17 holds the balance of each loss type still unabsorbed, in the same
					// columns 2 to 4 as the set-off totals in row 16.
					sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val (ITR5.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
				}
			}

		}

		#endregion
	}
}

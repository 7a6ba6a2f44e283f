/*
 * Checks the share-holding (SH) and asset/liability (AL) schedule rows in the shared table
 * TPITRMod1.dtScheduleSH_AL and reports each missing or unparsable field as one line in the form's
 * validation grid. The single method takes a starting line number and first cross-checks two
 * things: whether any SH-1/AL-1 rows exist, and the Yes/No answer in the nature-of-company grid.
 * It then walks each schedule section in a fixed order, selecting rows by SchType and SchName and
 * testing the columns each section requires. For every failure it tags two cells of
 * sprValidation_Sheet1 at the current line, passes the line and the message to WriteErrorFile, and
 * moves to the next line. The form field i serves as a per-section row counter for the messages.
 * The final line number is returned so the caller can carry on numbering from where these checks
 * stopped.
 */
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Returns the next free validation line after checking every SH and AL schedule row.
		/// lnLineNumber is both the input and a running cursor: each problem is written at the
		/// current value, and the value is then incremented. A call that starts at 5 and finds
		/// three problems writes at 5, 6 and 7 and returns 8. When nothing fails, the input comes
		/// back unchanged. Rows are read from TPITRMod1.dtScheduleSH_AL, so that table must already
		/// hold the schedule data when this runs.
		/// </summary>
		private int CheckScheduleSH(int lnLineNumber)
		{
			// Selects only the share-holding rows with a filter expression; the empty second
			// argument asks for no sort order. This selection is used only to learn whether any
			// SH-1 section holds data. The per-field checks further down run their own, narrower
			// selections.
			DataRow[] array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
			// flag becomes true when at least one row belongs to an SH-1 or AL-1 section, that is,
			// the names ending in UC plus DtlsEquityShareEndPrvYr. Rows from the SU sections are
			// not counted by the two scans that set it, so a table holding only SH-2 or AL-2 rows
			// leaves flag false.
			bool flag = false;
			// text holds the message of the most recent failure. It is overwritten before each
			// WriteErrorFile call, so between checks its value says nothing about the current row.
			string text = "";
			// This guard only skips the scan when there are no SH rows at all. The while loop
			// below would do nothing on an empty array anyway, so the guard does not change the
			// result.
			if ((array).Length > 0)
			{
				DataRow[] array2 = array;
				// num indexes array2 from 0 upward. The loop stops at the first match or at the
				// end of the array. With 40 SH rows where the second one is an SH-1 A row, only
				// two rows are examined.
				int num = 0;
				while (num < (array2).Length)
				{
					DataRow dataRow = array2[num];
					// Matches the three SH-1 section names. The last argument of
					// CompareObjectEqual is false, which selects binary rather than text
					// comparison, so a name that differs only in letter case does not match. The
					// three results are OR-ed as objects and then turned into a single bool.
					if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dataRow["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(dataRow["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(dataRow["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
					{
						// One matching row is enough to prove SH-1 data exists, so the scan breaks
						// here instead of visiting the remaining rows.
						flag = true;
						break;
					}
					num++;
				}
			}
			// Replaces the SH selection with all AL rows. This scan runs whatever the SH scan
			// found. If flag is already true, another match just sets it to true again; neither
			// scan ever sets it back to false.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
			DataRow[] array3 = array;
			for (int i = 0; i < (array3).Length; i++)
			{
				DataRow dataRow2 = array3[i];
				// Tests the ten AL-1 section names. The first operand compares SchName.ToString()
				// as a string, while the others compare the raw field object. All of them are
				// exact, case-sensitive matches, so the mix of the two styles does not change
				// which rows qualify.
				if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dataRow2["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(dataRow2["SchName"], "DtlsLiabilitiesUC", false))))
				{
					// As with the SH scan, the first qualifying AL row ends the loop; flag now
					// means SH-1 or AL-1 data is present.
					flag = true;
					break;
				}
			}
			// Cross-checks the eighth row of the nature-of-company grid. Row index 7 is
			// zero-based, so it is the row the message calls Sr.No 8, and column 1 holds the
			// answer. Answering Yes while no SH-1/AL-1 row exists gives one error. The comparison
			// is exact, so "yes", "YES" or an empty cell matches neither this check nor the No
			// check.
			if ((!flag && Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells[7, 1].Text, "Yes", false) == 0))
			{
				// The message names the Part-A Gen-2 grid. The tags set next point back at that
				// grid, not at the schedule button used by every later check.
				text = "Part-A Gen-2: Nature of Company Sr.No 8 Selected Yes but Schedule SH-1/AL-1 not filled.";
				// Column 0 of this validation line gets the number 1 and column 1 the grid name
				// sprNatureOFCompany. Only these two cross-check messages use that pair. Every
				// schedule-field message below uses 27 and btnSH instead.
				this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("1");
				this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
				// WriteErrorFile gets the same line number that was just used for the two tag
				// cells, so the tags and the message belong to one validation line.
				this.WriteErrorFile(lnLineNumber, text);
				// Moving the cursor right after each message keeps the lines consecutive. Without
				// this step, the next message would be handed the same line number again.
				lnLineNumber++;
			}
			// This is the opposite mismatch: the answer is No while SH-1/AL-1 rows exist. The cell
			// text cannot equal both Yes and No, and flag has a single value, so at most one of
			// the two cross-check messages is written per call.
			if ((flag & Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells[7, 1].Text, "No", false) == 0))
			{
				text = "Part-A Gen-2: Nature of Company Sr.No 8 Selected No and Schedule SH-1/AL-1 are filled.";
				this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("1");
				// Tagged exactly like the Yes case, so both cross-check outcomes point back at the
				// same grid and differ only in their text.
				this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
				this.WriteErrorFile(lnLineNumber, text);
				lnLineNumber++;
			}
			flag = false;
			DataRow[] array4 = array;
			for (int i = 0; i < (array4).Length; i++)
			{
				DataRow dataRow3 = array4[i];
				if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dataRow3["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(dataRow3["SchName"], "DtlsLiabilitiesSU", false))))
				{
					flag = true;
					break;
				}
			}
			// From here on every section follows the same pattern. It selects its rows by SchType
			// and SchName, resets the row counter this.i to 0, and tests each required column of
			// every row independently, so one row can produce several messages. This first section
			// covers DtlsSHEndPreviousYearUC rows, which the messages call SH-1 A.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
			// this.i is a field of the form, not the loop variable. The for loop below declares
			// its own local i, which hides the field inside the loop. Both start at 0 and grow by
			// one per row, so this.i + 1 is the 1-based position of the row in this selection. The
			// third selected row, for example, is reported as row no 3.
			this.i = 0;
			DataRow[] array5 = array;
			// Walks the selection in the order Select returned it. Because the local i hides the
			// field, the messages have to name this.i explicitly to reach the counter.
			for (int i = 0; i < (array5).Length; i++)
			{
				DataRow dataRow4 = array5[i];
				// A column counts as missing when its ToString() is the empty string. A DBNull
				// cell converts to an empty string and is flagged too, while a cell holding only
				// spaces or a zero passes.
				if (Operators.CompareString(dataRow4["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter Name Of Shareholder";
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					// Each message is written as soon as its check fails, before the next column
					// is tested. Messages for one row therefore appear in the grid in the order
					// the columns are tested.
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SH-1 A tests SchCol1, 2, 3, 5, 7, 8, 9 and 10 for presence and SchCol6 as a
				// date; SchCol4 is not tested. A completely blank row therefore produces nine
				// messages and moves lnLineNumber on by nine.
				if (Operators.CompareString(dataRow4["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Select Residential Status in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Select Type of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Information.IsDate both requires a value and checks that the text converts to a
				// date. An empty cell and a text such as "abc" both produce this message. The
				// conversion follows the current culture's date rules.
				if (!Information.IsDate(dataRow4["SchCol6"].ToString()))
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter correct Date of Allotment in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter No of shares held in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter face value pr Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter Issue Price pr Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow4["SchCol10"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 A . Details of shareholding : Enter Amount Received in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The counter advances only after all checks of the row have run. Every message
				// for one row therefore shares the same row number.
				this.i++;
			}
			// SH-1 B covers DtlsEquityShareEndPrvYr rows. Its checks use the same column positions
			// as SH-1 A: presence in SchCol1, 2, 3, 5 and 7 to 10, a date in SchCol6, and no test
			// of SchCol4.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
			// Resetting this.i restarts numbering at 1 for every section. Row numbers in the
			// messages are positions within one section's selection, not within the whole table.
			this.i = 0;
			DataRow[] array6 = array;
			// Example: with three selected rows where the second lacks SchCol7 and SchCol9, two
			// lines are written, both saying row no 2, and lnLineNumber rises by two.
			for (int i = 0; i < (array6).Length; i++)
			{
				DataRow dataRow5 = array6[i];
				// The name column is tested first and the others follow in ascending column order.
				// That fixes the order in which one row's problems are listed.
				if (Operators.CompareString(dataRow5["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter Name of Applicantin row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Select Residential Status in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Select Type Of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The application date in SchCol6 is checked with IsDate, the same rule that SH-1
				// A applies to its allotment date.
				if (!Information.IsDate(dataRow5["SchCol6"].ToString()))
				{
					text = "Schedule SH-1 B .Details of equity share: Enter correct Date of Application in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter Number of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter application money received in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Face value and proposed issue price, SchCol9 and SchCol10, are only checked for
				// presence. A non-numeric entry passes, because no check converts these values to
				// numbers.
				if (Operators.CompareString(dataRow5["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter Face Value per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow5["SchCol10"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 B .Details of equity share: Enter Purposed issue Price in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// After the last column check the counter moves to the next row, even if this row
				// produced no messages. Later rows keep their true positions.
				this.i++;
			}
			// SH-1 C covers SHDtlsAnyTimePrevYearUC rows. Its layout differs from A and B: PAN is
			// in SchCol4, there is no gap in the column sequence, and two columns, SchCol9 and
			// SchCol10, must be dates.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
			this.i = 0;
			DataRow[] array7 = array;
			for (int i = 0; i < (array7).Length; i++)
			{
				DataRow dataRow6 = array7[i];
				// Each check here is independent of the others. A row missing only its name and
				// its mode of cessation produces exactly two lines, both carrying that row's
				// number.
				if (Operators.CompareString(dataRow6["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow6["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select Residential Status in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow6["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select types of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Here SchCol4 is required and holds the PAN. In sections A and B the PAN is in
				// SchCol5 and SchCol4 is not tested, so column numbers cannot be carried over from
				// one section to another.
				if (Operators.CompareString(dataRow6["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow6["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter No of Shares Held in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol6 to SchCol8 hold the per-share values in this section and are checked
				// only for being non-empty.
				if (Operators.CompareString(dataRow6["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter face value per share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow6["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Issue price per sharein row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow6["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter paid Up Value in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Both dates are checked with IsDate, each on its own, so a row with neither date
				// gives two messages. The two dates are never compared with each other.
				if (!Information.IsDate(dataRow6["SchCol9"].ToString()))
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (!Information.IsDate(dataRow6["SchCol10"].ToString()))
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Date of Cease in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol11 is the last column tested here, making eleven checks per row. A blank
				// row adds eleven to lnLineNumber.
				if (Operators.CompareString(dataRow6["SchCol11"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Mode of Cessation in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// SH-2 A covers DtlsSHEndPreviousYearSU rows, the first of the SU sections, which the
			// Yes/No cross-check above does not count. Its columns follow SH-1 A up to SchCol10
			// and add SchCol11.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
			this.i = 0;
			DataRow[] array8 = array;
			for (int i = 0; i < (array8).Length; i++)
			{
				DataRow dataRow7 = array8[i];
				// The loop body matches the SH-1 A pattern: presence checks on the text columns,
				// an IsDate check on the allotment date, and a counter step at the end of each
				// row.
				if (Operators.CompareString(dataRow7["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter Name of Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Select Category of Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : select type of Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding :  Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The allotment date in SchCol6 must parse as a date. Every other SH-2 A column
				// only has to be non-empty.
				if (!Information.IsDate(dataRow7["SchCol6"].ToString()))
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter correct Date of allotment in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter no of shares held in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter Face value Per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter issue price per share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow7["SchCol10"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter Paid up value per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol11 is also required here. An SH-2 A blank row therefore gives ten messages
				// against nine for SH-1 A: SchCol1 to 3, SchCol5 to 11 with SchCol6 counted as the
				// date, and SchCol4 skipped.
				if (Operators.CompareString(dataRow7["SchCol11"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 A .Details of shareholding : Enter Share Premium in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// SH-2 B covers DtlsShareAppMoneyAlltEndPrvYr rows. Like SH-2 A, it tests SchCol1 to
			// 3, SchCol5 and SchCol7 to 11 for presence, tests SchCol6 as a date, and does not
			// test SchCol4.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
			this.i = 0;
			DataRow[] array9 = array;
			for (int i = 0; i < (array9).Length; i++)
			{
				DataRow dataRow8 = array9[i];
				// SH-2 B gets its own fresh row count. Its row no 1 is the first
				// DtlsShareAppMoneyAlltEndPrvYr row, however many SH-2 A rows came before it.
				if (Operators.CompareString(dataRow8["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Name of Applicant in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Select Category of Applicant in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Select types of shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The date of application goes through IsDate, so a blank value and an unparsable
				// one give the same message.
				if (!Information.IsDate(dataRow8["SchCol6"].ToString()))
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Correct Date of application in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter No of Shares Applied in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Face value per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Purposed issue Price in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow8["SchCol10"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Money in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The share application premium in SchCol11 closes this section's checks. That
				// makes ten checks per row, one of them a date.
				if (Operators.CompareString(dataRow8["SchCol11"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Premium in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// SH-2 C covers SHDtlsAnyTimePrevYearSU rows. PAN is in SchCol4 and the dates are in
			// SchCol5 and SchCol10. It is the only SH section that also requires SchCol12, giving
			// twelve checks per row.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
			this.i = 0;
			DataRow[] array10 = array;
			for (int i = 0; i < (array10).Length; i++)
			{
				DataRow dataRow9 = array10[i];
				if (Operators.CompareString(dataRow9["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Select category of Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Select type of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// In this section the allotment date is SchCol5. In SH-1 C it is SchCol9, so each
				// section's date column must be read from its own checks.
				if (!Information.IsDate(dataRow9["SchCol5"].ToString()))
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter No of Shares Held in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder :  Enter Face Value per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder :Enter Issue Price per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Paid up value per Share in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The cessation date in SchCol10 goes through IsDate, just like the cease date of
				// SH-1 C.
				if (!Information.IsDate(dataRow9["SchCol10"].ToString()))
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter date of which cease to be Shareholder in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow9["SchCol11"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Mode of Cessation in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol12 is tested on every row, whatever SchCol11 holds. No check looks at the
				// mode of cessation to decide whether this column applies.
				if (Operators.CompareString(dataRow9["SchCol12"].ToString(), "", false) == 0)
				{
					text = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in if Transfer in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 A covers DtlsBldLandResHouseUC rows. It has five columns, SchCol1 to SchCol5,
			// all tested for presence only, so a blank row adds five lines.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
			this.i = 0;
			DataRow[] array11 = array;
			for (int i = 0; i < (array11).Length; i++)
			{
				DataRow dataRow10 = array11[i];
				if (Operators.CompareString(dataRow10["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Address in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow10["SchCol2"].ToString(), "", false) == 0)
				{
					// The PIN in SchCol2 only has to be non-empty. Its length and digits are not
					// checked.
					text = "Schedule AL-1 A .Details of building or land appurtenant  : Enter PIN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// In this section the acquisition date in SchCol3 is only tested for being
				// non-empty, so any text passes; IsDate is not applied here.
				if (Operators.CompareString(dataRow10["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Date of Aquasition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow10["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow10["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Purpose for Which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The row counter moves on after the fifth check, ready for the next
				// residential-property row.
				this.i++;
			}
			// AL-1 B covers DtlsBldLandNotResHouseUC rows. It runs the same five presence checks
			// as AL-1 A, including the presence-only test of SchCol3.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
			this.i = 0;
			DataRow[] array12 = array;
			for (int i = 0; i < (array12).Length; i++)
			{
				DataRow dataRow11 = array12[i];
				if (Operators.CompareString(dataRow11["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 B .land or building not in residential house : Enter Address in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow11["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 B .land or building not in residential house : Enter PIN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow11["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 B .land or building not in residential house : Enter Date of Aquasition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow11["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 B .land or building not in residential house : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow11["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 B .land or building not in residential house : Enter Purpose for Which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// When no DtlsBldLandNotResHouseUC rows exist, this loop never runs and this.i
				// stays 0 until the next section resets it anyway.
				this.i++;
			}
			// AL-1 C covers DtlsListedEquitySharesUC rows. It is the shortest section, with three
			// presence checks on SchCol1 to SchCol3, so a blank row adds three lines.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
			this.i = 0;
			DataRow[] array13 = array;
			for (int i = 0; i < (array13).Length; i++)
			{
				DataRow dataRow12 = array13[i];
				if (Operators.CompareString(dataRow12["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 C .Details of listed equity shares : Enter Number of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow12["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 C .Details of listed equity shares : Enter Types of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow12["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 C .Details of listed equity shares : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 D covers DtlsUnListedEquitySharesUC rows. Presence is tested on SchCol1 to
			// SchCol4 and again on SchCol12 and SchCol13; the columns in between are not tested.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
			this.i = 0;
			DataRow[] array14 = array;
			for (int i = 0; i < (array14).Length; i++)
			{
				DataRow dataRow13 = array14[i];
				if (Operators.CompareString(dataRow13["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Company Name in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow13["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow13["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow13["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol12 and SchCol13 are tested independently of the other columns. Each of the
				// six tested columns can add its own line, so a blank row adds six.
				if (Operators.CompareString(dataRow13["SchCol12"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow13["SchCol13"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 E covers DtlsOtherSecuritiesUC rows, checking SchCol1, SchCol3 to SchCol5,
			// SchCol13 and SchCol14 for presence. SchCol2 and SchCol6 to SchCol12 are not tested.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
			this.i = 0;
			DataRow[] array15 = array;
			for (int i = 0; i < (array15).Length; i++)
			{
				DataRow dataRow14 = array15[i];
				if (Operators.CompareString(dataRow14["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Select Types of Securities in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Listed-or-unlisted sits in SchCol3; SchCol2, between it and the type of
				// security, is not checked.
				if (Operators.CompareString(dataRow14["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Select Listed or Unlisted in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow14["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow14["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol13 and SchCol14 are required on every row, independent of SchCol4 and
				// SchCol5. A blank row gives six messages in all.
				if (Operators.CompareString(dataRow14["SchCol13"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow14["SchCol14"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 F covers DtlsCapitalContributionOthEntityUC rows, with seven presence checks on
			// SchCol1 to SchCol7. An entered zero passes, because only the empty string is
			// rejected. The opening, contributed, withdrawn, profit and closing figures are never
			// added up or compared.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
			this.i = 0;
			DataRow[] array16 = array;
			for (int i = 0; i < (array16).Length; i++)
			{
				DataRow dataRow15 = array16[i];
				if (Operators.CompareString(dataRow15["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Name of Entity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow15["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow15["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Opening Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow15["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Countributed in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow15["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Withdrawn in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The profit or loss figure in SchCol6 is required like the others. A value of 0
				// satisfies it, so a row with no profit must still hold some text here.
				if (Operators.CompareString(dataRow15["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount of Profit/Loss in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow15["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Closing Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 G covers DtlsLoansAdvancesUC rows. All eight columns, SchCol1 to SchCol8, are
			// checked for presence only, so a blank row adds eight lines.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
			this.i = 0;
			DataRow[] array17 = array;
			for (int i = 0; i < (array17).Length; i++)
			{
				DataRow dataRow16 = array17[i];
				if (Operators.CompareString(dataRow16["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Name of Person in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Opening Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Received in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Paid in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Intrest Credited if any in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow16["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Closing balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The rate of interest in SchCol8 is tested only for presence. Its range and
				// numeric form are not checked.
				if (Operators.CompareString(dataRow16["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 G . Details of  Loans & Advances : Enter Rate of interest in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 H covers DtlsVehiclestransportUC rows. It checks SchCol1, SchCol3, SchCol4 and
			// SchCol6 for presence and SchCol5 as a date; SchCol2 is not tested.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
			this.i = 0;
			DataRow[] array18 = array;
			for (int i = 0; i < (array18).Length; i++)
			{
				DataRow dataRow17 = array18[i];
				if (Operators.CompareString(dataRow17["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The registration number in SchCol3 only needs to be non-empty. Its format is not
				// checked.
				if (Operators.CompareString(dataRow17["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Registration No of Vehicle in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow17["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The acquisition date in SchCol5 must parse with IsDate. In the land sections
				// AL-1 A and B, the date column only has to be non-empty.
				if (!Information.IsDate(dataRow17["SchCol5"].ToString()))
				{
					text = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter correct date of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow17["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Purpose for which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
			this.i = 0;
			DataRow[] array19 = array;
			for (int i = 0; i < (array19).Length; i++)
			{
				DataRow dataRow18 = array19[i];
				if (Operators.CompareString(dataRow18["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 I .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow18["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Quantity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow18["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Cost of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// Acquisition date again goes through IsDate, so a blank or unparsable SchCol5
				// gives one message for the row.
				if (!Information.IsDate(dataRow18["SchCol5"].ToString()))
				{
					text = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter correct date of aquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow18["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Purpose for which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-1 J covers DtlsLiabilitiesUC rows, with eight presence checks on SchCol1 to
			// SchCol8, the same set as AL-1 G.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
			this.i = 0;
			DataRow[] array20 = array;
			for (int i = 0; i < (array20).Length; i++)
			{
				DataRow dataRow19 = array20[i];
				if (Operators.CompareString(dataRow19["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Name of Person in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Opening Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Amount Received in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Amount Paid in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Intrest Credited in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The closing balance in SchCol7 is tested only for presence. It is not compared
				// with the opening balance plus receipts minus payments.
				if (Operators.CompareString(dataRow19["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Closing Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow19["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-1 J .Details of liabilities : Enter Rate of Intrest in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 A covers DtlsBldLandResHouseSU rows, the first of the SU asset sections, which
			// the Yes/No cross-check does not count. It tests SchCol1, 2, 4, 5 and 6 for presence
			// and SchCol3 as a date, six checks per row.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
			this.i = 0;
			DataRow[] array21 = array;
			for (int i = 0; i < (array21).Length; i++)
			{
				DataRow dataRow20 = array21[i];
				if (Operators.CompareString(dataRow20["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Address in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow20["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter PIN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// In the SU land sections the acquisition date in SchCol3 goes through IsDate,
				// while the UC land sections only require a non-empty value.
				if (!Information.IsDate(dataRow20["SchCol3"].ToString()))
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Date of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow20["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow20["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Purposed for which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol6 is required on every row. It is only checked for being non-empty, so any
				// text counts as an answer.
				if (Operators.CompareString(dataRow20["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Wheather Transffered on or before in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 B covers DtlsBldLandNotResHouseSU rows and runs the same six checks as AL-2 A,
			// with the date in SchCol3.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
			this.i = 0;
			DataRow[] array22 = array;
			for (int i = 0; i < (array22).Length; i++)
			{
				DataRow dataRow21 = array22[i];
				if (Operators.CompareString(dataRow21["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 B . Details of land or building  : Enter Address in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow21["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 B . Details of land or building : Enter PIN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The same IsDate rule as AL-2 A applies. A blank date and a text like
				// "31/31/2020" that does not convert both produce this message.
				if (!Information.IsDate(dataRow21["SchCol3"].ToString()))
				{
					text = "Schedule AL-2 B . Details of land or building : Enter Date of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow21["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 B . Details of land or building : Enter cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow21["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 B . Details of land or building : Enter Purposed for which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow21["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 B . Details of land or building : Enter Wheather Transffered on or before in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 C covers DtlsLoansAdvancesSU rows. It checks SchCol1, 2, 4, 5, 6, 8 and 9 for
			// presence and SchCol3 as a date; SchCol7 is not tested, so a blank row adds eight
			// lines.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
			this.i = 0;
			DataRow[] array23 = array;
			for (int i = 0; i < (array23).Length; i++)
			{
				DataRow dataRow22 = array23[i];
				if (Operators.CompareString(dataRow22["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Name of person in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow22["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The loan date in SchCol3 must parse as a date. In the matching UC section, AL-1
				// G, no column is checked as a date.
				if (!Information.IsDate(dataRow22["SchCol3"].ToString()))
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Date of Loan and advance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow22["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount of Loan in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow22["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow22["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Wheather Loan/Advance Repaid in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol8 is required on every row, whatever SchCol6 holds; no check reads the
				// repaid answer before deciding.
				if (Operators.CompareString(dataRow22["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Closing Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow22["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Rate of Intrest in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 D covers DtlsCapitalContributionSU rows. It checks SchCol1, 2 and 4 to 7 for
			// presence and SchCol3 as a date, seven checks per row.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
			this.i = 0;
			DataRow[] array24 = array;
			for (int i = 0; i < (array24).Length; i++)
			{
				DataRow dataRow23 = array24[i];
				if (Operators.CompareString(dataRow23["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution: Enter Name of Entity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow23["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution: Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The contribution date in SchCol3 uses IsDate. AL-1 F has no date column and
				// tests its SchCol3 for presence only.
				if (!Information.IsDate(dataRow23["SchCol3"].ToString()))
				{
					text = "Schedule AL-2 D .Details of capital contribution: Enter Date of Capital contribution in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow23["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution: Enter Amount of Countribution in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow23["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution  : Enter Amount Withdrawn in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow23["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution  : Enter Amount of Profitt/ Loss in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow23["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 D .Details of capital contribution  : Enter Closing Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 E covers DtlsAcqustSharesSecuritiesSU rows. It checks SchCol1, 2, 3, 5, 6, 8
			// and 10 for presence and SchCol7 as a date. SchCol4 and SchCol9 are not tested, which
			// gives eight checks per row.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
			this.i = 0;
			DataRow[] array25 = array;
			for (int i = 0; i < (array25).Length; i++)
			{
				DataRow dataRow24 = array25[i];
				if (Operators.CompareString(dataRow24["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Name of Entity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow24["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow24["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Select Type of Shares in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow24["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter No of Shares/Securities acquired in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow24["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The acquisition date is in SchCol7 in this section, after the count and cost
				// columns, and goes through IsDate.
				if (!Information.IsDate(dataRow24["SchCol7"].ToString()))
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Date of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow24["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Wheather Transfered in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// SchCol10 is required on every row, whatever SchCol8 holds.
				if (Operators.CompareString(dataRow24["SchCol10"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter if yes then closing balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 F covers DtlsVehiclestransportSU rows. It checks SchCol1, 3, 4, 6 and 7 for
			// presence and SchCol5 as a date; SchCol2 is not tested, giving six checks per row.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
			this.i = 0;
			DataRow[] array26 = array;
			for (int i = 0; i < (array26).Length; i++)
			{
				DataRow dataRow25 = array26[i];
				if (Operators.CompareString(dataRow25["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Particular of Asset in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow25["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Reg. No of Vehicle in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow25["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// As in AL-1 H, the vehicle's acquisition date is SchCol5 and must parse as a
				// date.
				if (!Information.IsDate(dataRow25["SchCol5"].ToString()))
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Date of acquition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow25["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Purpose for which used  in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow25["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Wheather transferred in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 G covers DtlsJewelleryAcquiredSU rows. Unlike AL-2 F, the quantity is in
			// SchCol2 and the date in SchCol4. Presence is tested on SchCol1 to 3, 5, 6 and 8, and
			// SchCol7 is not tested.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
			this.i = 0;
			DataRow[] array27 = array;
			for (int i = 0; i < (array27).Length; i++)
			{
				DataRow dataRow26 = array27[i];
				if (Operators.CompareString(dataRow26["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Select Particular of Asset in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow26["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Enter quantity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow26["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Enter cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The date column here is SchCol4, one position earlier than in AL-2 F and AL-2 H,
				// and it goes through IsDate.
				if (!Information.IsDate(dataRow26["SchCol4"].ToString()))
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Enter Date of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow26["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Select purposed for which used  in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow26["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Select Wheather Transferrd in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow26["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 G .Details of Jewellery acquired : Enter closing balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			// AL-2 H covers DtlsArchaeologicalCollctSU rows. It checks SchCol1, 3, 4, 6, 7 and 9
			// for presence and SchCol5 as a date; SchCol2 and SchCol8 are not tested.
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
			this.i = 0;
			DataRow[] array28 = array;
			for (int i = 0; i < (array28).Length; i++)
			{
				DataRow dataRow27 = array28[i];
				if (Operators.CompareString(dataRow27["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select Particular of asset in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow27["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter quantity in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow27["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter cost of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (!Information.IsDate(dataRow27["SchCol5"].ToString()))
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter Date of acquisition in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow27["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: select purpose for which used in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow27["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select wheather transferrd in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The closing balance is in SchCol9 in this section, against SchCol8 in AL-2 G,
				// and is required on every row.
				if (Operators.CompareString(dataRow27["SchCol9"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter closing balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				this.i++;
			}
			array = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
			this.i = 0;
			DataRow[] array29 = array;
			for (int i = 0; i < (array29).Length; i++)
			{
				DataRow dataRow28 = array29[i];
				if (Operators.CompareString(dataRow28["SchCol1"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Name of Person in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol2"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter PAN in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol3"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Opening Balance  in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol4"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Received in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol5"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Paid in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol6"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter interest Credited in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				if (Operators.CompareString(dataRow28["SchCol7"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Closing Balance in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// The rate of interest is the last field checked in the whole method. A blank
				// DtlsLiabilitiesSU row adds eight lines, the last of them this one.
				if (Operators.CompareString(dataRow28["SchCol8"].ToString(), "", false) == 0)
				{
					text = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Rate of Intrest in row no " + Conversions.ToString(this.i + 1);
					this.sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = Conversions.ToInteger("27");
					this.sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, text);
					lnLineNumber++;
				}
				// this.i is left as the last section set it. After the loop it holds the number of
				// DtlsLiabilitiesSU rows, or 0 when there are none.
				this.i++;
			}
			return lnLineNumber;
		}
	}
}

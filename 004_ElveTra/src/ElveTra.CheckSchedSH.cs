/*
 * Validates the SH and AL schedule rows held in TPITRMod1.dtScheduleSH_AL and reports each problem
 * as one row of the validation grid. CheckScheduleSH first compares the Nature of Company answer
 * in sprNatureOFCompany_Sheet1 with whether any SH-1 or AL-1 rows exist. It then walks each
 * schedule section in a fixed order, selecting that section's rows by SchType and SchName and
 * testing set SchCol columns for empty text or text that is not a date. Every failure tags the
 * current validation row, writes its message through WriteErrorFile and advances lnLineNumber,
 * which is returned so the caller can keep numbering from there.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Takes the next free validation row index and returns the index just past the last
		/// message it wrote, so with no errors the result equals the input. For example, called
		/// with 10 and three blank fields found, rows 10, 11 and 12 are filled and 13 is returned.
		/// Messages come in a fixed order: the Nature of Company check first, then SH-1 A to C,
		/// SH-2 A to C, AL-1 A to J and AL-2 A to I. Within a section they go row by row, and
		/// within a row in column order.
		/// </summary>
		private int CheckScheduleSH(int lnLineNumber)
		{
			// Assigned only at the very end. The running position is lnLineNumber itself, which is
			// an int passed by value, so the caller sees how far it moved only through this return
			// value.
			int returnScheduleSH = 0;
			// Picks out the SH rows. The empty sort argument means Select applies no sort
			// expression. The filter uses DataTable expression syntax, where string comparison
			// follows the table's CaseSensitive setting.
			DataRow[] dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
			// Becomes true when at least one row exists under any of the SH-1 or AL-1 schedule
			// names tested below (the names ending in UC). Only the Nature of Company consistency
			// check reads this result.
			bool SHExist = false;
			// Shared by every error branch. Each branch assigns it just before WriteErrorFile, so
			// text from an earlier message never carries into a later one.
			string MsgText = "";
			// With no SH rows the loop is skipped and SHExist stays false until the AL rows are
			// examined.
			if (dr.Length > 0)
			{
				foreach (DataRow dr1 in dr)
				{
					// SchName is compared as an object through the VB runtime against the three
					// SH-1 section names that are checked in detail further down (A, B and C). A
					// single matching row is enough, so the loop breaks at the first hit instead
					// of scanning the rest.
					if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dr1["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(dr1["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(dr1["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
					{
						SHExist = true;
						break;
					}
				}
			}
			// dr now switches to the AL rows and keeps them through the next loops. The SH rows
			// are not needed again, because each later section runs its own Select with both
			// SchType and SchName in the filter.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
			// Runs even when the SH pass already set SHExist. Nothing in this loop clears the
			// flag, so an earlier true survives, and the break only stops the scan at the first
			// matching AL row.
			foreach (DataRow dr1 in dr)
			{
				// Matches the ten AL-1 section names, A to J below. The first test goes through
				// CompareString on the ToString text and the rest through CompareObjectEqual; both
				// give the same answer for string values. Names ending in SU (the AL-2 sections)
				// do not count toward the flag, so AL-2 rows alone leave it false.
				if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dr1["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(dr1["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsLiabilitiesUC", false))))
				{
					SHExist = true;
					break;
				}
			}
			// Uses & rather than &&, so both operands are always evaluated. The text comparison is
			// binary (textCompare false), so only the exact text Yes matches. Row index 7, column
			// 1 holds the answer; index 7 is the eighth row, matching Sr.No 8 in the message. Any
			// other text, such as an empty cell or lower-case yes, falls through both branches and
			// reports nothing.
			if (!SHExist & Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells[7, 1].Text, "Yes", false) == 0)
			{
				// Written when the answer is Yes but none of the 13 SH-1/AL-1 names (three SH and
				// ten AL) has a row.
				MsgText = "Part-A Gen-2: Nature of Company Sr.No 8 Selected Yes but Schedule SH-1/AL-1 not filled.";
				// Here column 0 gets tag 1 and column 1 gets the name of the grid control, where
				// the schedule checks below use 27 and btnSH. Both tags go on the row at
				// lnLineNumber before WriteErrorFile receives that same index, so the tags and the
				// message describe the same validation row.
				sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
				sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
				this.WriteErrorFile(lnLineNumber, MsgText);
				// Advancing only after the write keeps each message on its own row. Every error
				// branch in this method ends with this same step, so the count of messages written
				// always equals how far lnLineNumber has moved.
				lnLineNumber += 1;
			}
			else if (SHExist & Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[7, 1].Text, "No", false) == 0)
			{
				// The mirror case: the answer is exactly No, yet at least one SH-1 or AL-1 row
				// exists. Because the two branches form an if / else-if pair, a call writes at
				// most one of the two Nature of Company messages.
				MsgText = "Part-A Gen-2: Nature of Company Sr.No 8 Selected No and Schedule SH-1/AL-1 are filled.";
				sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
				sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
				this.WriteErrorFile(lnLineNumber, MsgText);
				lnLineNumber += 1;
			}
			SHExist = false;
			foreach (DataRow dr1 in dr)
			{
				if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dr1["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(dr1["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(dr1["SchName"], "DtlsLiabilitiesSU", false))))
				{
					SHExist = true;
					break;
				}
			}
			// SH-1 A: each row under DtlsSHEndPreviousYearUC is checked field by field. Every
			// failing field gets its own message, so one row with three blanks adds three
			// validation rows. Checked columns are 1, 2, 3 and 5 for blanks, 6 as a date, and 7 to
			// 10 for blanks; SchCol4 is not tested in this section.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
			// i belongs to the form, not to this method. Each section resets it to zero and adds
			// one per row, so i + 1 is the 1-based position of the row within the section's
			// selected rows; the third selected row reports row no 3. After the call, i holds the
			// row count of the last section, DtlsLiabilitiesSU.
			i = 0;
			// drx refers to the same array as dr. The loop reads drx, so reassigning dr for the
			// next section does not affect it.
			DataRow[] drx = dr;
			foreach (DataRow dx in drx)
			{
				// Blank test: ToString turns a DBNull cell into an empty string, so both missing
				// and empty values fail, while text made only of spaces counts as filled. This one
				// message has no row suffix, so with several blank rows it repeats word for word.
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter Name Of Shareholder";
					// Every schedule error below writes tag 27 to column 0 and btnSH to column 1,
					// unlike the tag 1 and grid name used by the Nature of Company messages. Code
					// that reads these tags back sees the same pair for all schedule sections.
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					// Conversions.ToString(i + 1) formats the row position. For the second
					// selected row, the message ends in row no 2.
					MsgText = "Schedule SH-1 A . Details of shareholding : Select Residential Status in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Select Type of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// A date test instead of a blank test. Information.IsDate fails on empty text and
				// on text that cannot be read as a date under the current culture settings, so a
				// filled value written in an unrecognised format is rejected too and reported with
				// the correct-date wording.
				if (!Information.IsDate(dx["SchCol6"].ToString()))
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter correct Date of Allotment in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter No of shares held in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter face value pr Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter Issue Price pr Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol10"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 A . Details of shareholding : Enter Amount Received in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// Counts every row whether or not it produced errors, so the row numbers in later
				// messages keep matching the order of the selected rows.
				i++;
			}
			// SH-1 B: rows under DtlsEquityShareEndPrvYr are checked on the same columns as SH-1
			// A: 1, 2, 3 and 5 for blanks, a date in 6, then 7 to 10 for blanks, with SchCol4
			// again untested. Only the wording differs, for example application date and
			// application money instead of allotment date and amount received.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
			i = 0;
			DataRow[] drx1 = dr;
			// The indexed for loop behaves like the foreach of the previous section. j only walks
			// the array, while i supplies the row number shown in messages; both start at zero and
			// move together.
			for (int j = 0; j < drx1.Length; j++)
			{
				DataRow dx = drx1[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter Name of Applicantin row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Select Residential Status in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Select Type Of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol6 must parse as a date. A blank value fails here with the correct-date
				// wording, not with an enter-value message.
				if (!Information.IsDate(dx["SchCol6"].ToString()))
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter correct Date of Application in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter Number of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter application money received in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter Face Value per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol10"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 B .Details of equity share: Enter Purposed issue Price in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// SH-1 C: rows under SHDtlsAnyTimePrevYearUC use another layout. SchCol1 to SchCol8
			// must be filled, SchCol9 and SchCol10 must parse as dates, and SchCol11 must be
			// filled. Unlike the first two sections, SchCol4 is tested here and holds the PAN.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
			i = 0;
			DataRow[] drx2 = dr;
			foreach (DataRow dx in drx2)
			{
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select Residential Status in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select types of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// PAN sits in SchCol4 in this section, but in SchCol5 in SH-1 A and B. Each
				// section's column numbers are its own and cannot be copied from another section.
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter No of Shares Held in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter face value per share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Issue price per sharein row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter paid Up Value in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol9 and SchCol10 are tested independently. A row with both dates missing
				// adds two messages, each with the same row number.
				if (!Information.IsDate(dx["SchCol9"].ToString()))
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// The cease date gets the same IsDate test as the allotment date, so an empty
				// value fails here even though the message wording asks only to enter it.
				if (!Information.IsDate(dx["SchCol10"].ToString()))
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Date of Cease in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol11"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Mode of Cessation in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// SH-2 A: rows under DtlsSHEndPreviousYearSU. These SU sections are checked whenever
			// they have rows, whatever the Nature of Company answer, because that check looked
			// only at UC names. Columns 1, 2, 3 and 5 must be filled, 6 must be a date, and 7 to
			// 11 must be filled; SchCol4 is skipped.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
			i = 0;
			DataRow[] drx3 = dr;
			for (int j = 0; j < drx3.Length; j++)
			{
				DataRow dx = drx3[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter Name of Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					// In the SH-2 sections, SchCol2 is the shareholder category, where in the SH-1
					// sections it was the residential status. The column index stays the same
					// while the message changes.
					MsgText = "Schedule SH-2 A .Details of shareholding : Select Category of Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : select type of Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding :  Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol6"].ToString()))
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter correct Date of allotment in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter no of shares held in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter Face value Per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter issue price per share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol10"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter Paid up value per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol11"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 A .Details of shareholding : Enter Share Premium in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// SH-2 B: rows under DtlsShareAppMoneyAlltEndPrvYr. This name was not among those
			// tested for SHExist, so its rows never affect the Nature of Company check. It is
			// validated on columns 1, 2, 3 and 5, a date in 6, and 7 to 11.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
			i = 0;
			DataRow[] drx4 = dr;
			for (int j = 0; j < drx4.Length; j++)
			{
				DataRow dx = drx4[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Name of Applicant in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Select Category of Applicant in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Select types of shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// The application date is checked with IsDate, so unreadable text fails as well as
				// an empty cell.
				if (!Information.IsDate(dx["SchCol6"].ToString()))
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Correct Date of application in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter No of Shares Applied in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Face value per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Purposed issue Price in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol10"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Money in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol11"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Premium in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// SH-2 C: rows under SHDtlsAnyTimePrevYearSU, the widest SH layout. Columns 1 to 4
			// must be filled, 5 must be a date, 6 to 9 must be filled, 10 must be a date, and 11
			// and 12 must be filled. A completely empty row therefore produces twelve messages.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
			i = 0;
			DataRow[] drx5 = dr;
			for (int j = 0; j < drx5.Length; j++)
			{
				DataRow dx = drx5[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Select category of Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Select type of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// The allotment date moves to SchCol5 in this section, one place earlier than in
				// SH-1 C, and PAN moves to SchCol4.
				if (!Information.IsDate(dx["SchCol5"].ToString()))
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter No of Shares Held in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder :  Enter Face Value per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder :Enter Issue Price per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Paid up value per Share in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol10"].ToString()))
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter date of which cease to be Shareholder in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol11"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Mode of Cessation in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol12 is tested only in this SH section. It is checked for a blank with no
				// condition on the mode of cessation in SchCol11, so a row must have it filled to
				// pass, whatever cessation mode was entered.
				if (Operators.CompareString(dx["SchCol12"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in if Transfer in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 A: rows under DtlsBldLandResHouseUC. Only blank tests are used, on SchCol1 to
			// SchCol5. A full row of five blanks adds five messages.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
			i = 0;
			DataRow[] drx6 = dr;
			for (int j = 0; j < drx6.Length; j++)
			{
				DataRow dx = drx6[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Address in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 A .Details of building or land appurtenant  : Enter PIN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					// In this section the acquisition date in SchCol3 is only tested for a blank,
					// not with IsDate, so any non-empty text passes, unlike the matching AL-2 A
					// check further down.
					MsgText = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Date of Aquasition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Purpose for Which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 B: rows under DtlsBldLandNotResHouseUC, checked on the same five columns as
			// AL-1 A. The acquisition date in SchCol3 again gets only a blank test.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
			i = 0;
			DataRow[] drx7 = dr;
			for (int j = 0; j < drx7.Length; j++)
			{
				DataRow dx = drx7[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 B .land or building not in residential house : Enter Address in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 B .land or building not in residential house : Enter PIN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 B .land or building not in residential house : Enter Date of Aquasition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 B .land or building not in residential house : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 B .land or building not in residential house : Enter Purpose for Which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 C: rows under DtlsListedEquitySharesUC, the shortest layout, with blank tests
			// on SchCol1 to SchCol3 only. Any further columns in these rows are not examined.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
			i = 0;
			DataRow[] drx8 = dr;
			for (int j = 0; j < drx8.Length; j++)
			{
				DataRow dx = drx8[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 C .Details of listed equity shares : Enter Number of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 C .Details of listed equity shares : Enter Types of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 C .Details of listed equity shares : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 D: rows under DtlsUnListedEquitySharesUC. Blank tests on SchCol1 to SchCol4,
			// then on SchCol12 and SchCol13. Columns 5 to 11 are not tested in this section.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
			i = 0;
			DataRow[] drx9 = dr;
			for (int j = 0; j < drx9.Length; j++)
			{
				DataRow dx = drx9[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Company Name in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol12 and SchCol13 reuse the exact messages of SchCol3 and SchCol4. A row
				// missing both pairs shows each text twice, and the two can only be told apart by
				// their order.
				if (Operators.CompareString(dx["SchCol12"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol13"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 E: rows under DtlsOtherSecuritiesUC. Blank tests on SchCol1, SchCol3, SchCol4
			// and SchCol5, then SchCol13 and SchCol14; SchCol2 and columns 6 to 12 are not tested.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
			i = 0;
			DataRow[] drx10 = dr;
			for (int j = 0; j < drx10.Length; j++)
			{
				DataRow dx = drx10[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Select Types of Securities in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Select Listed or Unlisted in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// As in AL-1 D, the two late columns repeat earlier messages: SchCol13 shares its
				// text with SchCol4, and SchCol14 shares its text with SchCol5.
				if (Operators.CompareString(dx["SchCol13"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol14"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 F: rows under DtlsCapitalContributionOthEntityUC, with blank tests on SchCol1
			// to SchCol7. A zero entered as text counts as filled; only truly empty values are
			// reported.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
			i = 0;
			DataRow[] drx11 = dr;
			for (int j = 0; j < drx11.Length; j++)
			{
				DataRow dx = drx11[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Name of Entity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Opening Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Countributed in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Withdrawn in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount of Profit/Loss in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Closing Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 G: rows under DtlsLoansAdvancesUC, with blank tests on SchCol1 to SchCol8. The
			// interest-credited column is required here even though its message says if any.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
			i = 0;
			DataRow[] drx12 = dr;
			for (int j = 0; j < drx12.Length; j++)
			{
				DataRow dx = drx12[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Name of Person in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Opening Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Received in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Paid in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Intrest Credited if any in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Closing balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 G . Details of  Loans & Advances : Enter Rate of interest in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 H: rows under DtlsVehiclestransportUC. Checks SchCol1, SchCol3 and SchCol4 for
			// blanks, SchCol5 as a date and SchCol6 for a blank; SchCol2 is not tested.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
			i = 0;
			DataRow[] drx13 = dr;
			for (int j = 0; j < drx13.Length; j++)
			{
				DataRow dx = drx13[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Registration No of Vehicle in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// Unlike the land sections of AL-1, this acquisition date must pass IsDate, so
				// free text that is not a date is reported even when the cell is filled.
				if (!Information.IsDate(dx["SchCol5"].ToString()))
				{
					MsgText = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter correct date of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Purpose for which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 I: rows under DtlsJewelleryArchCollectionsUC, with the same column pattern as
			// AL-1 H: blanks in 1, 3, 4 and 6, a date in 5, and SchCol2 untested.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
			i = 0;
			DataRow[] drx14 = dr;
			for (int j = 0; j < drx14.Length; j++)
			{
				DataRow dx = drx14[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Select Particular of Asset in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Quantity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Cost of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol5"].ToString()))
				{
					MsgText = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter correct date of aquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Purpose for which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-1 J: rows under DtlsLiabilitiesUC, with blank tests on SchCol1 to SchCol8 and the
			// same order of fields as AL-1 G.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
			i = 0;
			DataRow[] drx15 = dr;
			for (int j = 0; j < drx15.Length; j++)
			{
				DataRow dx = drx15[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Name of Person in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Opening Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Amount Received in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Amount Paid in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Intrest Credited in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Closing Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-1 J .Details of liabilities : Enter Rate of Intrest in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 A: rows under DtlsBldLandResHouseSU, the first of the AL-2 sections, which were
			// excluded from the Nature of Company flag. Blank tests on 1, 2, 4, 5 and 6, with
			// SchCol3 required to be a date.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
			i = 0;
			DataRow[] drx16 = dr;
			for (int j = 0; j < drx16.Length; j++)
			{
				DataRow dx = drx16[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Address in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter PIN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// Here the acquisition date goes through IsDate, while the matching AL-1 A column
				// got only a blank test. Text that passes there can fail here.
				if (!Information.IsDate(dx["SchCol3"].ToString()))
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Date of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Purposed for which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Wheather Transffered on or before in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 B: rows under DtlsBldLandNotResHouseSU, checked exactly like AL-2 A: blanks in
			// 1, 2, 4, 5 and 6 and a date in 3.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
			i = 0;
			DataRow[] drx17 = dr;
			for (int j = 0; j < drx17.Length; j++)
			{
				DataRow dx = drx17[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 B . Details of land or building  : Enter Address in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 B . Details of land or building : Enter PIN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol3"].ToString()))
				{
					MsgText = "Schedule AL-2 B . Details of land or building : Enter Date of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 B . Details of land or building : Enter cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 B . Details of land or building : Enter Purposed for which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 B . Details of land or building : Enter Wheather Transffered on or before in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 C: rows under DtlsLoansAdvancesSU. Blanks in 1 and 2, a date in 3, blanks in 4,
			// 5 and 6, then 8 and 9; SchCol7 is not tested, so the closing balance message refers
			// to SchCol8.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
			i = 0;
			DataRow[] drx18 = dr;
			for (int j = 0; j < drx18.Length; j++)
			{
				DataRow dx = drx18[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Name of person in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol3"].ToString()))
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Date of Loan and advance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount of Loan in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Wheather Loan/Advance Repaid in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// The jump from SchCol6 to SchCol8 means a row missing only SchCol7 produces no
				// message from this section.
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Closing Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Rate of Intrest in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 D: rows under DtlsCapitalContributionSU. Blanks in 1 and 2, the contribution
			// date in 3 as IsDate, and blanks in 4 to 7.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
			i = 0;
			DataRow[] drx19 = dr;
			for (int j = 0; j < drx19.Length; j++)
			{
				DataRow dx = drx19[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution: Enter Name of Entity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution: Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol3"].ToString()))
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution: Enter Date of Capital contribution in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution: Enter Amount of Countribution in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution  : Enter Amount Withdrawn in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution  : Enter Amount of Profitt/ Loss in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 D .Details of capital contribution  : Enter Closing Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 E: rows under DtlsAcqustSharesSecuritiesSU. Blanks in 1, 2, 3, 5 and 6, a date
			// in 7, and blanks in 8 and 10; SchCol4 and SchCol9 are not tested.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
			i = 0;
			DataRow[] drx20 = dr;
			for (int j = 0; j < drx20.Length; j++)
			{
				DataRow dx = drx20[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Name of Entity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Select Type of Shares in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter No of Shares/Securities acquired in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol7"].ToString()))
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Date of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Wheather Transfered in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol10 is tested for a blank without looking at the answer in SchCol8, so it
				// must be filled whatever that answer is, despite the if-yes wording of the
				// message.
				if (Operators.CompareString(dx["SchCol10"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter if yes then closing balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 F: rows under DtlsVehiclestransportSU. Blanks in 1, 3 and 4, a date in 5, and
			// blanks in 6 and 7; SchCol2 is not tested, as in AL-1 H.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
			i = 0;
			DataRow[] drx21 = dr;
			for (int j = 0; j < drx21.Length; j++)
			{
				DataRow dx = drx21[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Particular of Asset in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Reg. No of Vehicle in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol5"].ToString()))
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Date of acquition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Purpose for which used  in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Wheather transferred in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 G: rows under DtlsJewelleryAcquiredSU. Blanks in 1, 2 and 3, the date in
			// SchCol4, and blanks in 5, 6 and 8. Quantity sits in SchCol2 here, where the vehicle
			// and collection sections skip that column.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
			i = 0;
			DataRow[] drx22 = dr;
			for (int j = 0; j < drx22.Length; j++)
			{
				DataRow dx = drx22[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Select Particular of Asset in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Enter quantity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Enter cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol4"].ToString()))
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Enter Date of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Select purposed for which used  in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Select Wheather Transferrd in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				// SchCol7 is skipped, so the closing balance in SchCol8 is the last column checked
				// for these rows.
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 G .Details of Jewellery acquired : Enter closing balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 H: rows under DtlsArchaeologicalCollctSU. Blanks in 1, 3 and 4, a date in 5,
			// and blanks in 6, 7 and 9; SchCol2 and SchCol8 are not tested.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
			i = 0;
			DataRow[] drx23 = dr;
			for (int j = 0; j < drx23.Length; j++)
			{
				DataRow dx = drx23[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select Particular of asset in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter quantity in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter cost of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (!Information.IsDate(dx["SchCol5"].ToString()))
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter Date of acquisition in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: select purpose for which used in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select wheather transferrd in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol9"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter closing balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			// AL-2 I: rows under DtlsLiabilitiesSU, the last section, with blank tests on SchCol1
			// to SchCol8 in the same order as AL-1 J. Its row count is what i still holds when the
			// method returns.
			dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
			i = 0;
			DataRow[] drx24 = dr;
			for (int j = 0; j < drx24.Length; j++)
			{
				DataRow dx = drx24[j];
				if (Operators.CompareString(dx["SchCol1"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Name of Person in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol2"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter PAN in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol3"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Opening Balance  in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol4"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Received in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol5"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Paid in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol6"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter interest Credited in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol7"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Closing Balance in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				if (Operators.CompareString(dx["SchCol8"].ToString(), "", false) == 0)
				{
					MsgText = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Rate of Intrest in row no " + Conversions.ToString(i + 1);
					sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
					sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
					this.WriteErrorFile(lnLineNumber, MsgText);
					lnLineNumber += 1;
				}
				i++;
			}
			returnScheduleSH = lnLineNumber;
			return returnScheduleSH;
		}
	}
}

/*
 * Validates the share-holding (SH) and asset-liability (AL) schedule rows held in
 * TPITRMod1.dtScheduleSH_AL and writes one validation row for each problem it finds.
 * CheckScheduleSH first works out whether any SH-1 or AL-1 schedule has rows. It compares that
 * against the Yes/No answer in row index 7 of sprNatureOFCompany. It then walks every schedule
 * section in a fixed order and reports blank columns and dates that cannot be parsed. Every error
 * goes to the sprValidation_Sheet1 row given by a running counter, which the method advances and
 * returns so the caller can keep numbering from there.
 */
using System;
using System.Data;
using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Security.Cryptography;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Takes the index of the first free row in sprValidation_Sheet1 and returns the index just
        /// past the last error it wrote, so later checks can continue without gaps or overlaps. For
        /// every error it writes two cell tags at the current index, calls WriteErrorFile with that
        /// index and the message, then adds one. Example: called with 40, a Gen-2 mismatch lands at
        /// 40 and an empty PAN in one SH-1 A row lands at 41, so the method returns 42. With
        /// nothing wrong it returns 40 unchanged.
        /// </summary>
        private int CheckScheduleSH(int lnLineNumber)
        {
            // Selects only rows whose SchType is 'SH', and the empty sort string asks for no
            // ordering. DataTable.Select returns an empty array rather than null when nothing
            // matches, so the loops below simply do no work when the table has no SH rows.
            DataRow[] getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
            // Becomes true once any SH-1 or AL-1 schedule (names ending in UC) is found to contain
            // a row, and the two Gen-2 checks below compare it with the Yes/No answer. It is reset
            // further down and reused for the AL-2 names.
            bool lblnOptionSelect = false;
            // Holds the message for the error being written. Each branch overwrites it just before
            // its WriteErrorFile call, so text from an earlier error never carries into a later
            // one.
            string lsErrorMsg = "";

            // Scans only when at least one SH row exists. With an empty selection the flag stays
            // false here, and the AL scan alone decides it.
            if (getScheduleInfo.Length > 0)
            {
                // Visits SH rows in the order Select returned them and reads only SchName. A row
                // therefore counts as a filled schedule whenever it exists, even if every other
                // column in it is empty.
                foreach (DataRow r in getScheduleInfo)
                {
                    // Matches the three SH-1 section names with exact, case-sensitive string
                    // comparison, so a name stored with different casing or trailing spaces does
                    // not count. The single | is the non-short-circuit OR, so all three
                    // comparisons run for every row, with the same result as ||. A DBNull SchName
                    // becomes an empty string through ToString and matches none of them.
                    if (r["SchName"].ToString() == "DtlsSHEndPreviousYearUC" | r["SchName"].ToString() == "DtlsEquityShareEndPrvYr" | r["SchName"].ToString() == "SHDtlsAnyTimePrevYearUC")
                    {
                        // One matching row is enough to show that an SH-1 schedule has rows, so
                        // the scan stops at the first hit.
                        lblnOptionSelect = true;
                        // break leaves only this inner foreach. The AL scan below still runs.
                        break;
                    }
                }
            }

            // Replaces the SH selection with all AL rows. The AL-2 scan further down iterates this
            // same array, so getScheduleInfo must not be reassigned between here and that loop.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
            // Runs even when an SH-1 row has already set the flag. In that case it can only set
            // the flag to true again, so the outcome is the same either way.
            foreach (DataRow r in getScheduleInfo)
            {
                // Lists the ten AL-1 section names, again compared exactly and joined with
                // non-short-circuit |. A row under any of them counts as a filled AL-1 schedule.
                // The AL-2 names ending in SU are not in this list.
                if (r["SchName"].ToString() == "DtlsBldLandResHouseUC" | r["SchName"].ToString() == "DtlsBldLandNotResHouseUC" | r["SchName"].ToString() == "DtlsListedEquitySharesUC" | r["SchName"].ToString() == "DtlsUnListedEquitySharesUC" | r["SchName"].ToString() == "DtlsOtherSecuritiesUC" | r["SchName"].ToString() == "DtlsCapitalContributionOthEntityUC" | r["SchName"].ToString() == "DtlsLoansAdvancesUC" | r["SchName"].ToString() == "DtlsVehiclestransportUC" | r["SchName"].ToString() == "DtlsJewelleryArchCollectionsUC" | r["SchName"].ToString() == "DtlsLiabilitiesUC")
                {
                    lblnOptionSelect = true;
                    // Stops at the first AL-1 match. The array itself still holds the full AL
                    // selection for the later AL-2 scan.
                    break;
                }
            }

            // Reports the first Gen-2 mismatch: the answer in row index 7, column 1 of
            // sprNatureOFCompany is Yes, but no SH-1 or AL-1 row exists. With zero-based indexing
            // that is the eighth row, matching the Sr.No 8 in the message. A null cell Text
            // becomes an empty string through ??, which is neither Yes nor No, so no Gen-2 error
            // is reported. The comparison is case-sensitive, so lowercase yes does not match.
            if (!lblnOptionSelect & (sprNatureOFCompany_Sheet1.Cells[7,1].Text ?? "") == "Yes")
            {
                lsErrorMsg = "Part-A Gen-2: Nature of Company Sr.No 8 Selected Yes but Schedule SH-1/AL-1 not filled.";
                // Marks this validation row with tag 1 in column 0 and the control name
                // sprNatureOFCompany in column 1. Both sit on the same row index that
                // WriteErrorFile receives, so the row, its tags and its message stay aligned.
                // Every schedule error further down uses 27 and btnSH instead.
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                // WriteErrorFile receives the current index and the message only after both tags
                // are set, so the row it is given already carries them.
                WriteErrorFile(lnLineNumber, lsErrorMsg);
                // Advancing after each error keeps lnLineNumber one past the last row this method
                // wrote. Without this step, the next error would overwrite this row's tags.
                lnLineNumber = lnLineNumber + 1;

            }

            // Reports the reverse mismatch: Gen-2 answered No while an SH-1 or AL-1 row exists.
            // The cell text cannot equal both Yes and No, so at most one of these two Gen-2 errors
            // is written per call. At this point only UC schedules affect the flag, so SH-2 and
            // AL-2 rows play no part in either check.
            if (lblnOptionSelect & (sprNatureOFCompany_Sheet1.Cells[7, 1].Text ?? "") == "No")
            {
                lsErrorMsg = "Part-A Gen-2: Nature of Company Sr.No 8 Selected No and Schedule SH-1/AL-1 are filled.";
                sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 1;
                // Uses the same tag pair as the Yes case, so both Gen-2 errors point at
                // sprNatureOFCompany.
                sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "sprNatureOFCompany";
                WriteErrorFile(lnLineNumber, lsErrorMsg);
                lnLineNumber = lnLineNumber + 1;

            }

            // Clears the flag and rescans the AL rows still held in getScheduleInfo, this time for
            // the nine AL-2 names ending in SU. The Gen-2 checks have already run, so they see
            // only the UC result computed above.
            lblnOptionSelect = false;
            foreach (DataRow r in getScheduleInfo)
            {
                // Matches the AL-2 names the same way as above: exact, case-sensitive comparisons
                // joined by non-short-circuit |. SH-2 names such as DtlsSHEndPreviousYearSU are
                // absent because this array holds only AL rows.
                if (r["SchName"].ToString() == "DtlsBldLandResHouseSU" | r["SchName"].ToString() == "DtlsBldLandNotResHouseSU" | r["SchName"].ToString() == "DtlsLoansAdvancesSU" | r["SchName"].ToString() == "DtlsCapitalContributionSU" | r["SchName"].ToString() == "DtlsAcqustSharesSecuritiesSU" | r["SchName"].ToString() == "DtlsVehiclestransportSU" | r["SchName"].ToString() == "DtlsJewelleryAcquiredSU" | r["SchName"].ToString() == "DtlsArchaeologicalCollctSU" | r["SchName"].ToString() == "DtlsLiabilitiesSU")
                {
                    lblnOptionSelect = true;
                    // Stopping at the first AL-2 match leaves the flag true. With no AL rows at
                    // all it stays false.
                    break;
                }
            }


            //Part SH
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
            // Starts the SH-1 A section. i is not declared in this method; it is a member of the
            // form, reset to 0 before each section so that row numbers in messages count from 1
            // within that section. Every section from here on runs whether or not Gen-2 was
            // answered Yes or the flags were set.
            i = 0;
            // Every check inside a loop is a separate if, so one row can produce several errors,
            // each on its own validation row in the order the checks appear. Example: a row with
            // an empty SchCol1 and abc in SchCol6 gives the name error at lnLineNumber and the
            // allotment-date error at lnLineNumber + 1, and the counter ends two higher.
            foreach (DataRow r in getScheduleInfo)
            {
                // A column counts as missing when its ToString result is empty. DBNull converts to
                // an empty string, so null cells and empty-text cells are both reported, while a
                // value made only of spaces passes.
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter Name Of Shareholder";
                    // Schedule errors use tag 27 in column 0 and btnSH in column 1. Every SH and
                    // AL section below writes the same pair, so these tags do not tell one section
                    // from another.
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The message asks the user to select a value, but the test is the same blank
                // check used for typed fields.
                if (r["SchCol2"].ToString()== "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Select Residential Status in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Select Type of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // This section checks SchCol1, 2, 3 and 5 through 10. SchCol4 is not examined, so
                // a blank value there produces no error.
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Dates are checked with the Visual Basic Information.IsDate function instead of a
                // blank test. An empty string is not a date, so a missing allotment date and a
                // malformed one both land here with the same message. Any text that Visual Basic
                // can convert to a date passes, whatever its value.
                if (!Information.IsDate(r["SchCol6"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter correct Date of Allotment in row no " +(i+1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Share counts and amounts in SchCol7 through SchCol10 are only tested for
                // presence. The text is not parsed as a number, so a non-numeric value passes.
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter No of shares held in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter face value pr Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter Issue Price pr Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol10"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 A . Details of shareholding : Enter Amount Received in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Incremented once per DataRow whatever errors that row produced, so the row
                // number in a message is the row's position within this section's selection, not a
                // count of errors. Example: errors in the third selected row read row no 3,
                // because i is 2 there.
                i++;
            }


            // Selects SH-1 B rows by both SchType and SchName. Select asks for no sort order, so
            // the row numbers in messages follow whatever order Select returns for the table.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
            i = 0;

            // Checks SchCol1, 2, 3 and 5 through 10, with SchCol6 parsed as a date. As in SH-1 A,
            // SchCol4 is not examined.
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter Name of Applicantin row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Select Residential Status in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Select Type Of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // PAN is tested only for being present; its format is not checked here.
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The application date in SchCol6 goes through IsDate, so an empty cell and
                // unparseable text are both reported with this one message.
                if (!Information.IsDate(r["SchCol6"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter correct Date of Application in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter Number of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter application money received in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter Face Value per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol10"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 B .Details of equity share: Enter Purposed issue Price in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // i advances even for rows that passed every check, keeping each row's number in
                // messages equal to its position in the selection.
                i++;
            }

            // SH-1 C uses a shifted layout: PAN sits in SchCol4 rather than SchCol5, and two dates
            // are parsed, SchCol9 for allotment and SchCol10 for cessation. Every column from
            // SchCol1 through SchCol11 is checked, so a fully blank row here yields eleven errors
            // and moves the counter by 11.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
            i = 0;

            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select Residential Status in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select types of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Unlike SH-1 A and B, PAN is tested in SchCol4 here. SchCol5 holds the
                // shares-held count tested next.
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter No of Shares Held in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter face value per share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Issue price per sharein row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter paid Up Value in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Both dates in this section go through IsDate. A row needs a parseable allotment
                // date in SchCol9 and a parseable cessation date in SchCol10, and each failure is
                // reported separately.
                if (!Information.IsDate(r["SchCol9"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol10"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Date of Cease in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Mode of cessation in SchCol11 is only tested for being blank, so any non-empty
                // text is accepted.
                if (r["SchCol11"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Mode of Cessation in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }


            // SH-2 A is selected by its SU name and checked on every call, independent of the flag
            // computed above. It checks SchCol1, 2, 3 and 5 through 11, with the allotment date in
            // SchCol6 parsed; SchCol4 is not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
            i = 0;

            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter Name of Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // In the SH-2 sections the message for SchCol2 asks for the category of
                // shareholder rather than residential status, but the test is the same blank
                // check.
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Select Category of Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : select type of Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding :  Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol6"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter correct Date of allotment in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter no of shares held in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter Face value Per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter issue price per share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol10"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter Paid up value per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // SchCol11 is required here as well, so a fully blank SH-2 A row produces ten
                // errors: columns 1, 2, 3, 5 and 7 through 11 for being empty, plus the date check
                // on SchCol6.
                if (r["SchCol11"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 A .Details of shareholding : Enter Share Premium in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // SH-2 B follows the same column pattern as SH-2 A: SchCol1, 2, 3 and 5 through 11,
            // with SchCol6 parsed as the application date and SchCol4 not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
            i = 0;

            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Name of Applicant in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Select Category of Applicant in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Select types of shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // An empty or unparseable application date is reported with one message. There is
                // no separate blank check for SchCol6.
                if (!Information.IsDate(r["SchCol6"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Correct Date of application in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter No of Shares Applied in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Face value per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Purposed issue Price in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol10"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Money in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol11"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Premium in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Counts this row whether or not it produced errors, so the next SH-2 B row is
                // numbered by its position.
                i++;
            }


            // SH-2 C checks every column from SchCol1 through SchCol12, the widest section in the
            // method. Dates are parsed in SchCol5 (allotment) and SchCol10 (cessation), and the
            // other ten columns only need to be non-empty. A fully blank row therefore advances
            // the counter by 12.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
            i = 0;

            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Name Of Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Select category of Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Select type of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    // PAN is read from SchCol4 in this section, as in SH-1 C, and its format is
                    // not checked.
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // In this section the allotment date sits in SchCol5, four columns earlier than in
                // SH-1 C, and is parsed with IsDate.
                if (!Information.IsDate(r["SchCol5"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The shares-held count follows the date in SchCol6 here, one column later than in
                // SH-1 C.
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter No of Shares Held in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder :  Enter Face Value per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder :Enter Issue Price per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Paid up value per Share in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol10"].ToString()))
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter date of which cease to be Shareholder in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol11"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Mode of Cessation in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // SchCol12 is tested on every row with no condition on SchCol11, so a row must
                // carry a value here whatever mode of cessation it records.
                if (r["SchCol12"].ToString() == "")
                {
                    lsErrorMsg = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in if Transfer in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // Schedule AL-1
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
            // Starts the AL-1 sections. The AL-1 A selection uses the AL type and the UC name, and
            // its errors still carry the btnSH tag. Columns 1 through 5 are required, so a blank
            // row advances the counter by 5.
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Address in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    // The PIN in SchCol2 is tested only for presence; its length and digits are
                    // not checked.
                    lsErrorMsg = "Schedule AL-1 A .Details of building or land appurtenant  : Enter PIN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The acquisition date in SchCol3 is only tested for being empty here, not parsed,
                // so any non-empty text passes. The AL-2 building sections further down parse the
                // same column with IsDate.
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Date of Aquasition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Purpose for Which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 B mirrors AL-1 A: SchCol1 through SchCol5, all plain blank checks, including
            // the acquisition date in SchCol3.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 B .land or building not in residential house : Enter Address in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 B .land or building not in residential house : Enter PIN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 B .land or building not in residential house : Enter Date of Aquasition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 B .land or building not in residential house : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 B .land or building not in residential house : Enter Purpose for Which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 C is the smallest section and requires only SchCol1 through SchCol3, so one
            // blank row adds three errors.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
            i = 0;

            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 C .Details of listed equity shares : Enter Number of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 C .Details of listed equity shares : Enter Types of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 C .Details of listed equity shares : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 D checks SchCol1 through SchCol4, then SchCol12 and SchCol13. The last two
            // reuse the messages for No of Shares and Cost of Aquisition, so a row blank in both
            // SchCol3 and SchCol12 shows two identical lines that differ only in their position.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Company Name in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // SchCol12 is required on every row, independent of the earlier columns.
                if (r["SchCol12"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol13"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 E checks SchCol1, 3, 4, 5, 13 and 14. SchCol2 and SchCol6 through SchCol12 are
            // not examined. SchCol13 and SchCol14 carry the same messages as SchCol4 and SchCol5.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Select Types of Securities in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Select Listed or Unlisted in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol13"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol14"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 F requires SchCol1 through SchCol7, each only for being non-empty. No
            // arithmetic between the opening and closing balances is checked here.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Name of Entity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Opening Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Countributed in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Withdrawn in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount of Profit/Loss in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Closing Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 G requires SchCol1 through SchCol8. As with the other AL-1 money columns, they
            // are tested only for being blank, so a value such as 0 passes while an empty cell
            // fails.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Name of Person in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Opening Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Received in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Paid in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Intrest Credited if any in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Closing balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 G . Details of  Loans & Advances : Enter Rate of interest in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 H checks SchCol1, 3, 4, 5 and 6, with SchCol5 parsed as the acquisition date.
            // SchCol2 is not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The registration number is tested for presence only. SchCol2, between the asset
                // column and this one, is not read.
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Registration No of Vehicle in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Unlike AL-1 A and B, this section parses its acquisition date, so a non-date
                // string in SchCol5 is reported here.
                if (!Information.IsDate(r["SchCol5"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter correct date of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Purpose for which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 I .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Quantity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Cost of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol5"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter correct date of aquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Purpose for which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-1 J requires SchCol1 through SchCol8, the same eight fields as AL-1 G. It is the
            // last of the ten AL-1 names counted by the Gen-2 flag.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Name of Person in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Opening Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Amount Received in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Amount Paid in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Intrest Credited in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Closing Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-1 J .Details of liabilities : Enter Rate of Intrest in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // Starts the AL-2 sections, whose names end in SU. AL-2 A checks SchCol1 through
            // SchCol6 and parses SchCol3 as the acquisition date, so a fully blank row adds six
            // errors.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Address in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter PIN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // Here the acquisition date goes through IsDate, so an empty cell and an
                // unparseable one both produce this single message.
                if (!Information.IsDate(r["SchCol3"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Date of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Purposed for which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // SchCol6 only needs to be non-empty; the check does not look at what the transfer
                // answer says.
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Wheather Transffered on or before in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 B uses the same six-column layout as AL-2 A, with the date in SchCol3 parsed.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building  : Enter Address in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building : Enter PIN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol3"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building : Enter Date of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building : Enter cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building : Enter Purposed for which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 B . Details of land or building : Enter Wheather Transffered on or before in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 C checks SchCol1 through SchCol6, then SchCol8 and SchCol9, parsing the loan
            // date in SchCol3. SchCol7 is not examined, so a fully blank row adds eight errors.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Name of person in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol3"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Date of Loan and advance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount of Loan in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Wheather Loan/Advance Repaid in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The closing balance is read from SchCol8, after the unexamined SchCol7.
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Closing Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Rate of Intrest in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 D checks SchCol1 through SchCol7, with the contribution date in SchCol3 parsed,
            // so a fully blank row adds seven errors.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution: Enter Name of Entity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution: Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol3"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution: Enter Date of Capital contribution in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution: Enter Amount of Countribution in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution  : Enter Amount Withdrawn in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution  : Enter Amount of Profitt/ Loss in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 D .Details of capital contribution  : Enter Closing Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 E checks SchCol1, 2, 3, 5, 6, 7, 8 and 10, parsing SchCol7 as the acquisition
            // date. SchCol4 and SchCol9 are not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Name of Entity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Select Type of Shares in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter No of Shares/Securities acquired in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The acquisition date sits in SchCol7 here, later than in the other AL-2
                // sections, and must be parseable.
                if (!Information.IsDate(r["SchCol7"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Date of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Wheather Transfered in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // SchCol10 is required on every row; the check does not depend on what SchCol8
                // contains.
                if (r["SchCol10"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter if yes then closing balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 F checks SchCol1 and SchCol3 through SchCol7, with SchCol5 parsed as the
            // acquisition date. SchCol2 is not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Particular of Asset in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Reg. No of Vehicle in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol5"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Date of acquition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Purpose for which used  in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The transfer answer in SchCol7 is tested only for presence, like the other
                // selection columns.
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Wheather transferred in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 G checks SchCol1 through SchCol6 and SchCol8, parsing SchCol4 as the
            // acquisition date, and SchCol7 is not examined. The date sits one column earlier here
            // than in AL-2 F.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Select Particular of Asset in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Enter quantity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Enter cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The acquisition date in SchCol4 must be parseable, and a blank value fails
                // IsDate as well.
                if (!Information.IsDate(r["SchCol4"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Enter Date of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Select purposed for which used  in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Select Wheather Transferrd in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 G .Details of Jewellery acquired : Enter closing balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // AL-2 H checks SchCol1, SchCol3 through SchCol7 and SchCol9, with SchCol5 parsed.
            // SchCol2 and SchCol8 are not examined.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {

                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select Particular of asset in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter quantity in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter cost of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (!Information.IsDate(r["SchCol5"].ToString()))
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter Date of acquisition in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: select purpose for which used in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select wheather transferrd in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                // The closing balance is taken from SchCol9 in this section, two columns later
                // than in AL-2 G.
                if (r["SchCol9"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter closing balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }

            // The last section, AL-2 I, requires SchCol1 through SchCol8 with plain blank checks,
            // so a fully blank row adds eight errors.
            getScheduleInfo = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
            i = 0;
            foreach (DataRow r in getScheduleInfo)
            {
                if (r["SchCol1"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Name of Person in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol2"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter PAN in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol3"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Opening Balance  in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol4"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Received in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol5"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Paid in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol6"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter interest Credited in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol7"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Closing Balance in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                if (r["SchCol8"].ToString() == "")
                {
                    lsErrorMsg = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Rate of Intrest in row no " + (i + 1);
                    sprValidation_Sheet1.Cells[lnLineNumber, 0].Tag = 27;
                    sprValidation_Sheet1.Cells[lnLineNumber, 1].Tag = "btnSH";
                    WriteErrorFile(lnLineNumber, lsErrorMsg);
                    lnLineNumber = lnLineNumber + 1;
                }
                i++;
            }
            // Returns the next free validation row. Example: called with 40, suppose the only
            // problems are a blank PAN in the second SH-1 C row and an unparseable date in the
            // first AL-2 A row. They land at rows 40 and 41 in that order, with messages ending
            // row no 2 and row no 1, and the method returns 42.
            return lnLineNumber;
        }
    }
}

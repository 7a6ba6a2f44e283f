/*
 * Two import routines copy a parsed ITR3 JSON object into this form's grids and text boxes.
 * ImportScheduleVIA packs one row per deduction section into sprDeduction_Sheet1. A section gets a
 * row only when its UsrDeductUndChapVIA amount parses above zero. The routine then runs the grid's
 * change handler and writes the schedule totals. ImportITR4ScheduleUD puts the current-year
 * figures in row 0 of sprSchUD_Sheet1, appends one row per earlier-year entry, and fills the total
 * text boxes. Both routines move the form-level counter i as their row cursor, so each one resets
 * it before use.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds the deduction grid from ScheduleVIA. Sections are tested in a fixed sequence, and
        /// each qualifying section takes the next free row. The first rows therefore follow this
        /// code order, not the section numbering.
        /// </summary>
        private void ImportScheduleVIA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // When ScheduleVIA is null, the grid keeps its current contents and row count. The
            // change handler below still runs.
            if ((!(ITR3.ScheduleVIA is null)))
            {
                // At most 29 sections can qualify, so 30 rows always leave room and the sheet
                // never needs to grow during this import.
                sprDeduction_Sheet1.RowCount = 30;
                // Resetting the cursor makes qualifying sections fill rows 0, 1, 2… with no gaps
                // between them.
                i = 0;
                // Conversion.Val reads the leading numeric part of the value. A zero, a negative
                // or a non-numeric value yields a number not above zero, so the section is
                // skipped. For example, 80C = 150000 and 80CCC = 0 place 80C in row 0, and the
                // next qualifying section goes to row 1.
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
                    // Column 1 holds the UsrDeductUndChapVIA amount and column 2 holds the
                    // DeductUndChapVIA amount for the same section. Only the first of these is
                    // tested, so column 2 is written even when it is zero.
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80C);
                    // Adding 1d and casting back to int still advances the cursor by exactly one
                    // row.
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCC);
                    // Column 3 receives PRANNum here. The same PRANNum also goes into column 3 for
                    // the 80CCDEmployeeOrSE and 80CCD1B rows, but not for the 80CCDEmployer row.
                    sprDeduction_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    sprDeduction_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCD1B);
                    sprDeduction_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.PRANNum);
                    i = (int)(i + 1d);
                }

                // The 80CCDEmployer row fills only columns 0 to 2.
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80D);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DD);
                    // A ref argument needs a variable, so the sheet is copied to a local, passed
                    // by ref and copied back. Whatever reference the helper leaves in the local
                    // becomes the form's sheet.
                    FarPoint.Win.Spread.SheetView argSheet1 = sprDeduction_Sheet1;
                    // The helper receives the section code and the current row, cast to short.
                    // Rows stay below 30, so the cast cannot overflow.
                    TPITRMod1.Set80ComboCellTypeText("80DD", (short)i, ref argSheet1);
                    sprDeduction_Sheet1 = argSheet1;
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DDB);
                    FarPoint.Win.Spread.SheetView argSheet2 = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DDB", (short)i, ref argSheet2);
                    sprDeduction_Sheet1 = argSheet2;
                    // Column 3 is written after Set80ComboCellTypeText has run on this row. The
                    // value stored is whatever get80DDBUserTypeText returns for
                    // Section80DDBUsrType.
                    sprDeduction_Sheet1.Cells[i, 3].Value = TPITRMod1.get80DDBUserTypeText(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType);
                    // Column 4 takes NameOfSpecDisease80DDB as plain text. This is the only
                    // section that writes to column 4.
                    sprDeduction_Sheet1.Cells[i, 4].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80E);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EE);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEB);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GG);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80QQB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80QQB);
                    // For 80QQB, column 3 holds Form10CCDAckNum as plain text instead of a
                    // PRANNum.
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum;
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80RRB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80RRB);
                    // For 80RRB, column 3 holds Form10CCEAckNum, in the same way 80QQB holds its
                    // own number.
                    sprDeduction_Sheet1.Cells[i, 3].Text = ITR3.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum;
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80U);
                    FarPoint.Win.Spread.SheetView argSheet3 = sprDeduction_Sheet1;
                    // 80U gets the same cell-type call as 80DD and 80DDB, with no extra columns
                    // filled.
                    TPITRMod1.Set80ComboCellTypeText("80U", (short)i, ref argSheet3);
                    sprDeduction_Sheet1 = argSheet3;
                    i = (int)(i + 1d);
                }

                // 80TTA and 80TTB are tested after 80U. When both groups qualify, the grid lists
                // 80U above them.
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTA);
                    i = (int)(i + 1d);
                }

                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTB);
                    i = (int)(i + 1d);
                }

                // This is the last section tested, so at most 29 rows are ever filled.
                if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
                {
                    // The row label is written as "80CCH", while the amounts come from the
                    // AnyOthSec80CCH fields.
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH);
                    i = (int)(i + 1d);
                }
            }

            // The change handler is called directly with null sender and event arguments. It sees
            // the grid as just filled, or left unchanged when ScheduleVIA is null.
            sprDeduction_Change(null, null);
            // The totals are written after the handler call. Any value the handler put in these
            // two text boxes is replaced by the imported figures.
            if ((!(ITR3.ScheduleVIA is null)))
            {
                // These two figures come from DeductUndChapVIA, not from UsrDeductUndChapVIA.
                txtTotalDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions);
                txtPartBDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotPartBchapterVIA);
            }
        }

        /// <summary>
        /// Fills the unabsorbed-depreciation grid and its totals from ITR3ScheduleUD. Nothing is
        /// changed when that object is null.
        /// </summary>
        private void ImportITR4ScheduleUD(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if ((!(ITR3.ITR3ScheduleUD is null)))
            {
                // Row 0 holds the current assessment year. Only columns 0, 4 and 7 are set, and
                // they line up with the per-year BalCFNY and AllowBalCFNY columns below.
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR3.ITR3ScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Value = ITR3.ITR3ScheduleUD.CurBalCFNY;
                sprSchUD_Sheet1.Cells[0, 7].Value = ITR3.ITR3ScheduleUD.CurAllowBalCFNY;
                // The cursor starts at 1 so that the earlier-year rows follow the current-year
                // row.
                i = 1;
                // When the list is null, only row 0 and the totals are filled.
                if ((!(ITR3.ITR3ScheduleUD.ScheduleUD is null)))
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3ScheduleUDJSon.ScheduleUDJson ItemScheduleUD in ITR3.ITR3ScheduleUD.ScheduleUD)
                    {
                        {
                            var withBlock = ItemScheduleUD;
                            // The sheet grows by one row whenever the cursor reaches the last row
                            // index. For example, with RowCount 5 and i = 4, RowCount becomes 6
                            // before row 4 is written, so an empty row stays after the last filled
                            // one.
                            if (i >= sprSchUD_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argSheet1 = sprSchUD_Sheet1;
                                // Growth is one row per qualifying entry, so a long list extends
                                // the sheet step by step as rows are written.
                                argSheet1.RowCount = (int)(argSheet1.RowCount + 1d);
                            }

                            // The columns are, in order: 0 year text, 1 AmtBFUD, 2
                            // AdjustAccTax115BACAmt, 3 AmtDeprSOCY, 4 BalCFNY, 5 AmtBFUAllow, 6
                            // AmtAllowSOCY, 7 AllowBalCFNY. The numeric fields go through Value,
                            // and only the year goes through Text.
                            sprSchUD_Sheet1.Cells[i, 0].Text = withBlock.AssYr;
                            sprSchUD_Sheet1.Cells[i, 1].Value = withBlock.AmtBFUD;
                            sprSchUD_Sheet1.Cells[i, 2].Value = withBlock.AdjustAccTax115BACAmt;
                            sprSchUD_Sheet1.Cells[i, 3].Value = withBlock.AmtDeprSOCY;
                            sprSchUD_Sheet1.Cells[i, 4].Value = withBlock.BalCFNY;
                            sprSchUD_Sheet1.Cells[i, 5].Value = withBlock.AmtBFUAllow;
                            sprSchUD_Sheet1.Cells[i, 6].Value = withBlock.AmtAllowSOCY;
                            sprSchUD_Sheet1.Cells[i, 7].Value = withBlock.AllowBalCFNY;
                            // Rows are written in list order, with no sorting by year.
                            i = (int)(i + 1d);
                        }
                    }
                }

                // The totals are copied from the stored ITR3ScheduleUD figures, not summed from
                // the grid rows. They are written even when the per-year list is null.
                txtUD1.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUDepritAmt);
                // This total goes to TotAdjustAccTax115BACAmt, while the other totals go to the
                // txtUD1 to txtUD6 boxes in order.
                TotAdjustAccTax115BACAmt.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotAdjustAccTax115BACAmt);
                txtUD2.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrdepritSetoffInc);
                txtUD3.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotDepritBalCFNY);
                txtUD4.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUAllowAmt);
                txtUD5.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrAllowSetoffInc);
                txtUD6.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotalBalCFNY);
            }
        }
    }
}

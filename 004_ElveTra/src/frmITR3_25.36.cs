/*
 * Runs when the details panel is confirmed. It hides the panel and refreshes the details sheet,
 * then branches on the tag of the detail being edited (ITRDetailsTag). Most branches do up to
 * three things, in this order: write a total or capped amount from txtITRDetails or
 * sprITRDetails_Sheet1 into a fixed cell of a schedule sheet; clear the matching DataTable and
 * rebuild it from the detail rows, stamping each row with TPITRMod1's assessee number and year and
 * the type "ITR-3"; and call that sheet's change handler so it recalculates from the new cell. The
 * DataTables and target sheets are form state shared with the rest of the form's handlers.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Its only input is the current tag; sender and e are not read. A tag that matches no case
        /// falls out of the switch after the panel is hidden and the details sheet refreshed, and
        /// writes nothing.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            // The panel is hidden before any branch runs, so it closes even for tags with no case
            // or with an empty body.
            grbITRDetails.Visible = false;
            // The details sheet's own change handler runs before the switch. Whatever it derives
            // from the sheet is therefore current before the cases below read the sheet and
            // txtITRDetails.
            sprITRDetails_Change(null, null);
            // This is a local copy used only to pick the case; the bodies still read ITRDetailsTag
            // directly for the Description column.
            string Tag = ITRDetailsTag;
            switch (Tag)
            {
                // For each property column of the land sheet, this totals two amount columns of
                // the detail rows that belong to it. It picks one of the totals depending on two
                // dates in that column, saves the rows, and recalculates the land sheet.
                case "LTCG_Improve":
                    {
                        {
                            // Property columns on the land sheet start at index 4. Column j pairs
                            // with detail rows whose column 0 holds j - 3, so column 4 is entry 1,
                            // column 5 is entry 2, and so on.
                            int I = sprLTCGLand_Sheet1.ColumnCount - 1;
                            // If the sheet has four or fewer columns, this loop does not run and
                            // row 8 is left as it was.
                            for (int j = 4; j <= I; j++)
                            {
                                double Amt = 0;
                                double ExpAmt = 0;
                                // NonEmptyRowCount minus one is the last row index to visit. With
                                // no filled rows K is -1 and the inner loop is skipped, leaving
                                // both totals at zero.
                                int K = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                                for (int k = 0; k <= K; k++)
                                {
                                    // This is a late-bound VB equality between the cell's object
                                    // value and the entry number, with binary text comparison. A
                                    // blank column 0 never matches, because entry numbers start at
                                    // 1.
                                    if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, j - 3, false))
                                    {
                                        // Conversion.Val reads the leading number of the cell and
                                        // gives 0 for blank or non-numeric text, so stray entries
                                        // add nothing rather than throwing. For example, detail
                                        // rows (1, 1000, _, 800) and (1, 500, _, 200) give column
                                        // 4 Amt 1500 and ExpAmt 1000.
                                        Amt = Amt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 1].Value));
                                        ExpAmt = ExpAmt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 3].Value));
                                    }
                                }

                                // Row 8 is only rewritten when both row 22 and row 23 of the
                                // column parse as dates. Otherwise the earlier value of row 8
                                // stays. The & operator evaluates both checks.
                                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, j].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, j].Text))
                                {
                                    {
                                        // This compares both dates with the single cutoff date in
                                        // the literal. It is true only when the row-22 date falls
                                        // before the cutoff and the row-23 date is on or after it.
                                        if ((DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, j].Text), Conversions.ToDate("23/07/2024")) < 0) & (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, j].Text), Conversions.ToDate("23/07/2024")) >= 0))
                                        {
                                            // In the straddling case, the column-1 total goes into
                                            // row 8. With the numbers above, that is 1500.
                                            sprLTCGLand_Sheet1.Cells[8, j].Value = Amt;
                                        }
                                        else
                                        {
                                            // In every other dated case, including both dates
                                            // before or both after the cutoff, the column-3 total
                                            // goes into row 8. With the numbers above, that is
                                            // 1000.
                                            sprLTCGLand_Sheet1.Cells[8, j].Value = ExpAmt;
                                        }
                                    }
                                }
                            }
                        }

                        // Clear removes every stored row, so the table ends up holding exactly the
                        // sheet's current rows. Rows deleted from the sheet do not survive in the
                        // table.
                        dtLTCG_Improve.Clear();
                        // This is the last filled row index. When the sheet is empty the loop adds
                        // nothing, and the table stays empty after the Clear.
                        int J = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int j = 0; j <= J; j++)
                        {
                            // NewRow creates a row with this table's schema, but it only becomes
                            // part of the table at Rows.Add below.
                            var row = dtLTCG_Improve.NewRow();
                            // Every saved row carries the current assessee number and assessment
                            // year from TPITRMod1, so rows can be told apart by return when the
                            // table is used elsewhere.
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // Numeric columns go through Conversion.Val, so blanks are stored as
                            // 0. Column 2 of the sheet is copied as its display text instead.
                            row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 0].Value));
                            row["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 1].Value));
                            row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                            row["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 3].Value));
                            // The fixed "ITR-3" type is written on every row saved by this
                            // handler, whatever the tag.
                            row["ITRType"] = "ITR-3";
                            dtLTCG_Improve.Rows.Add(row);
                        }

                        // The land sheet recalculates only after row 8 has been updated for every
                        // column, so it sees all the new amounts in one pass.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // The ESOP rows are only saved. No schedule cell is written and no change handler
                // is called in this case.
                case "ESOP":
                    {
                        // As in the other cases, the table is emptied first so repeated confirms
                        // do not pile up duplicate rows.
                        dtESOP.Clear();
                        int J = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtESOP.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 0].Value));
                            // The middle column is kept as text, while the first and third are
                            // converted to numbers.
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                            row["ITRType"] = "ITR-3";
                            dtESOP.Rows.Add(row);
                        }

                        break;
                    }

                // This saves the detail rows and then rebuilds column 8 of the salary sheet. Each
                // salary row gets the sum of the column-2 amounts of the detail rows whose column
                // 0 names that salary row by its one-based number.
                case "Sal_89A":
                    {
                        // The table is cleared here, but it is only refilled after the salary
                        // column has been zeroed below.
                        dtSal_89A.Clear();
                        // S is the last filled salary row index. It is reused for the totalling
                        // loop further down, so both loops cover the same rows.
                        int S = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1);
                        for (int s = 0; s <= S; s++)
                        {
                            // Column 8 is zeroed first because the later loop adds into it.
                            // Without this, each confirm would stack onto the previous totals.
                            sprSalary_Sheet1.Cells[s, 8].Value = 0;
                        }

                        // J is also reused below as the upper bound of the inner matching loop.
                        int J = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSal_89A.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // The first two columns are saved as text, and only column 2 is saved
                            // as a number.
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                            row["ITRType"] = "ITR-3";
                            dtSal_89A.Rows.Add(row);
                        }

                        // Each salary row scans every detail row, so a salary row can collect
                        // several detail entries.
                        for (int s = 0; s <= S; s++)
                        {
                            for (int k = 0; k <= J; k++)
                            {
                                // Salary row s is matched by detail rows whose column 0 reads s +
                                // 1. A detail entry of 2 therefore adds to the second salary row,
                                // index 1. Entries of 0 or above the salary row count add to
                                // nothing.
                                if (s + 1 == Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 0].Value)))
                                {
                                    // This adds to whatever is already in the cell. For example,
                                    // detail rows (1, _, 1000), (1, _, 500) and (2, _, 300) leave
                                    // salary row 0 at 1500 and row 1 at 300.
                                    sprSalary_Sheet1.Cells[s, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[s, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 2].Value));
                                }
                            }
                        }

                        // The salary sheet recalculates only after every column-8 total has been
                        // rebuilt.
                        sprSalary_Change(null, null);
                        break;
                    }

                // This case only saves the rows. All nine columns are stored as display text, with
                // no numeric conversion.
                case "LTCG_Land":
                    {
                        // Here the row count is not cast to short, unlike the ESOP and improvement
                        // cases.
                        dtLTCG_Land.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_Land.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[j, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[j, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[j, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[j, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[j, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[j, 8].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(row);
                        }

                        break;
                    }

                // This puts the larger of the first detail row's two amounts into row 1, column 4
                // of the long-term sheet, saves the rows, and recalculates.
                case "LTCG_2a":
                    {
                        // Interaction.IIf evaluates both values and returns the larger as an
                        // object. For example, 40000 and 25000 give 40000. When they are equal,
                        // the column-1 value is used.
                        sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
                        dtLTCG_2a.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_2a.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            row["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(row);
                        }

                        // This recalculates the long-term sheet after row 1 has its new value.
                        sprLTCG_Change(null, null);
                        break;
                    }

                // This caps the entered deduction at the larger of the two row-3 amounts of the
                // long-term sheet, writing it into row 4 under whichever column is larger. It then
                // saves the rows.
                case "LTCG_2dDed":
                    {
                        // When the two row-3 amounts are equal, the else branch runs and column 5
                        // is used.
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 5].Value)))
                        {
                            // Interaction.IIf returns the smaller of the entered total and the
                            // column-4 row-3 amount. For example, an entry of 100000 against 80000
                            // stores 80000, while 30000 stores 30000. The other column's row 4 is
                            // not touched.
                            sprLTCG_Sheet1.Cells[4, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        }
                        else
                        {
                            // This is the same cap against column 5. Here row 4 of column 4 is
                            // left as it was.
                            sprLTCG_Sheet1.Cells[4, 5].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 5].Value)), Conversion.Val(txtITRDetails.Text)));
                        }

                        // This case saves its rows, but it does not call the long-term sheet's
                        // change handler afterwards.
                        dtLTCG_2dDed.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_2dDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            // The amount column is converted with Conversion.Val, so text such as
                            // "12abc" is stored as 12 and blank text as 0.
                            row["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 1].Value));
                            row["ITRType"] = "ITR-3";
                            dtLTCG_2dDed.Rows.Add(row);
                        }

                        break;
                    }

                // This is a cap only: the entered total is limited to the row-13 amount and
                // written one row below. No rows are saved and no change handler runs.
                case "LTCG_3dDed":
                    {
                        // The smaller of the entered total and row 13 goes into row 14. For
                        // example, an entry of 5000 against 3000 stores 3000.
                        sprLTCG_Sheet1.Cells[14, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // This follows the same cap pattern for another block of the long-term sheet, with
                // nothing saved.
                case "LTCG_4dDed":
                    {
                        // The smaller of the entered total and the row-23 amount goes into row 24.
                        sprLTCG_Sheet1.Cells[24, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[23, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[23, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // Here the cap is read two rows above the target, not one.
                case "LTCG_5eDed":
                    {
                        // Row 39 receives the smaller of the entered total and row 37. For
                        // example, 8000 against 10000 stores 8000.
                        sprLTCG_Sheet1.Cells[39, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[37, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[37, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // This is the same cap pattern for the next block of the long-term sheet.
                case "LTCG_6bDed":
                    {
                        // The smaller of the entered total and row 42 goes into row 43.
                        sprLTCG_Sheet1.Cells[43, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // Another cap-only case: nothing is saved and there is no recalculation here.
                case "LTCG_7dDed":
                    {
                        // The smaller of the entered total and row 57 goes into row 58.
                        sprLTCG_Sheet1.Cells[58, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[57, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[57, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // As in the 5e case, the cap row sits two rows above the target.
                case "LTCG_8eDed":
                    {
                        // The smaller of the entered total and row 71 goes into row 73.
                        sprLTCG_Sheet1.Cells[73, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }

                // This is the only capped deduction case that also saves its detail rows and
                // recalculates the sheet.
                case "LTCG_10dDed":
                    {
                        // The smaller of the entered total and row 94 goes into row 95, and it is
                        // written before the table rebuild and recalculation that depend on it.
                        sprLTCG_Sheet1.Cells[95, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)), Conversion.Val(txtITRDetails.Text)));
                        dtLTCG_10dDed.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_10dDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            // Here the amount is read from the cell's display text rather than its
                            // value before conversion. Both give 0 when blank.
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtLTCG_10dDed.Rows.Add(row);
                        }

                        // This recalculates the long-term sheet once row 95 holds the capped
                        // amount.
                        sprLTCG_Change(null, null);
                        break;
                    }

                // The entered total is copied as is, with no cap, into row 152, and the rows are
                // saved. No change handler is called.
                case "LTCG_DeemedInc":
                    {
                        // Conversion.Val gives 0 when the total box is empty or non-numeric.
                        sprLTCG_Sheet1.Cells[152, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_DeemedInc.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            // Column 3 keeps the cell's raw object value rather than text or a
                            // converted number. GetObjectValue copies a boxed value type so the
                            // row does not share it.
                            row["Col3"] = RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            row["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 3].Value));
                            row["Col5"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 4].Value));
                            row["Col6"] = sprITRDetails_Sheet1.Cells[j, 5].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_DeemedInc.Rows.Add(row);
                        }

                        break;
                    }

                case "LTCG_DTAA":
                    {
                        break;
                    }

                // For each property column of the land sheet, this totals column 2 of the detail
                // rows tied to it. It shows the total on a button in row 14, saves the rows, and
                // recalculates the land sheet.
                case "LTCG_LandDed":
                    {
                        {
                            // The columns and entry numbers pair up as in the improvement case:
                            // column j takes entry j - 3.
                            int I = sprLTCGLand_Sheet1.ColumnCount - 1;
                            for (int j = 4; j <= I; j++)
                            {
                                // A fresh button cell type is built for each column, so each
                                // column's caption is set on its own object.
                                var cell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                                double Amt = 0;
                                int K = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                                for (int k = 0; k <= K; k++)
                                {
                                    // Only detail rows whose column 0 equals this column's entry
                                    // number add to the total.
                                    if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, j - 3, false))
                                    {
                                        Amt = Amt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 2].Value));
                                    }
                                }

                                // With no matching rows, or amounts that sum to zero, the button
                                // reads "Details" and the cell value is 0.
                                if (Amt == 0)
                                {
                                    cell.Text = "Details";
                                    sprLTCGLand_Sheet1.Cells[14, j].CellType = cell;
                                    sprLTCGLand_Sheet1.Cells[14, j].Value = 0;
                                }
                                else
                                {
                                    // Otherwise the button caption shows the total as text, and
                                    // the cell value holds the same number for the land sheet's
                                    // recalculation.
                                    cell.Text = Conversions.ToString(Amt);
                                    sprLTCGLand_Sheet1.Cells[14, j].CellType = cell;
                                    sprLTCGLand_Sheet1.Cells[14, j].Value = Amt;
                                }
                            }
                        }

                        // The table rebuild comes after the per-column totals. Both read the same
                        // detail rows.
                        dtLTCG_LandDed.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtLTCG_LandDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                            row["ITRType"] = "ITR-3";
                            dtLTCG_LandDed.Rows.Add(row);
                        }

                        // This recalculates the land sheet after every column's row-14 value is
                        // set.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // This shows the entered total as a button caption in row 52, column 4 of the
                // short-term sheet and saves the rows. No change handler is called here.
                case "STCG_DeemedCG":
                    {
                        // The cell becomes a button whose caption stands in for the number, so a
                        // zero total still shows a clickable "Details" label.
                        var cell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        // A zero, blank or non-numeric total all read as 0 here and produce the
                        // "Details" caption.
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            cell.Text = "Details";
                            sprSTCG_Sheet1.Cells[52, 4].CellType = cell;
                            sprSTCG_Sheet1.Cells[52, 4].Value = 0;
                        }
                        else
                        {
                            // A nonzero total becomes the caption and the stored value. For
                            // example, an entry of "2500" shows 2500 and stores 2500.
                            cell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[52, 4].CellType = cell;
                            sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        // The five columns mix text and numbers: the first three are kept as text,
                        // and the last two are converted with Conversion.Val.
                        dtSTCG_DeemedCG.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSTCG_DeemedCG.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                            row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Text);
                            row["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 4].Text);
                            row["ITRType"] = "ITR-3";
                            dtSTCG_DeemedCG.Rows.Add(row);
                        }

                        break;
                    }

                // This follows the same button pattern as the deemed-gain case, but the target is
                // row 49, column 4 of the short-term sheet.
                case "STCG_6FDed":
                    {
                        var cell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        // A total of 0 after conversion shows "Details" and stores 0.
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            cell.Text = "Details";
                            sprSTCG_Sheet1.Cells[49, 4].CellType = cell;
                            sprSTCG_Sheet1.Cells[49, 4].Value = 0;
                        }
                        else
                        {
                            cell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[49, 4].CellType = cell;
                            sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        // Only the description and the amount are saved for each row.
                        dtSTCG_6FDed.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSTCG_6FDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtSTCG_6FDed.Rows.Add(row);
                        }

                        break;
                    }

                // This is the short-term counterpart of the long-term land case: nine text columns
                // are saved and nothing is recalculated.
                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSTCG_Land.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[j, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[j, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[j, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[j, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[j, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[j, 8].Text;
                            row["ITRType"] = "ITR-3";
                            dtSTCG_Land.Rows.Add(row);
                        }

                        break;
                    }

                // This is the short-term counterpart of the land deduction case, writing its
                // per-column totals to row 11 of the short-term land sheet.
                case "STCG_LandDed":
                    {
                        {
                            // Column j again takes detail entry j - 3, starting from column 4.
                            int I = sprSTCGLand_Sheet1.ColumnCount - 1;
                            for (int j = 4; j <= I; j++)
                            {
                                var cell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                                double Amt = 0;
                                int K = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                                for (int k = 0; k <= K; k++)
                                {
                                    // Here the entry number is matched after Conversion.Val, so
                                    // text such as "2" in column 0 matches column 5. A blank reads
                                    // as 0 and matches no column.
                                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 0].Value)) == j - 3)
                                    {
                                        Amt = Amt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[k, 2].Value));
                                    }
                                }

                                // A zero total gives the "Details" caption and 0. Any other total
                                // becomes both the caption and the value.
                                if (Amt == 0)
                                {
                                    cell.Text = "Details";
                                    sprSTCGLand_Sheet1.Cells[11, j].CellType = cell;
                                    sprSTCGLand_Sheet1.Cells[11, j].Value = 0;
                                }
                                else
                                {
                                    cell.Text = Conversions.ToString(Amt);
                                    sprSTCGLand_Sheet1.Cells[11, j].CellType = cell;
                                    sprSTCGLand_Sheet1.Cells[11, j].Value = Amt;
                                }
                            }
                        }

                        // Here column 0 is saved as a number, unlike the long-term deduction rows,
                        // which keep it as text.
                        dtSTCG_LandDed.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSTCG_LandDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 0].Value));
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                            row["ITRType"] = "ITR-3";
                            dtSTCG_LandDed.Rows.Add(row);
                        }

                        // This recalculates the short-term land sheet after row 11 is set in every
                        // column.
                        sprSTCGLand_Change(null, null);
                        break;
                    }

                // This mirrors the long-term 2a case on the short-term sheet: the larger of the
                // first detail row's two amounts goes into row 1, column 4.
                case "STCG_2a":
                    {
                        // The larger of the first row's two values is taken. For example, 12000
                        // and 15000 give 15000, and equal values use column 1.
                        sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
                        dtSTCG_2a.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtSTCG_2a.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            row["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            row["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(row);
                        }

                        // This recalculates the short-term sheet after row 1 is set.
                        sprSTCG_Change(null, null);
                        break;
                    }

                // This copies the entered total into the trading sheet, saves the rows, and
                // recalculates the trading sheet.
                case "PL_TR_OOR":
                    {
                        // Row 4, column 6 of the trading sheet receives the total, with 0 for
                        // blank text.
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtPL_TR_OOR.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(row);
                        }

                        // The recalculation runs after both the cell write and the table rebuild.
                        sprTrading_Change(null, null);
                        break;
                    }

                // This is the same pattern as the previous trading case, with a different target
                // row.
                case "PL_TR_ODE":
                    {
                        // Row 25, column 6 of the trading sheet receives the total.
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtPL_TR_ODE.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(row);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                // This copies the entered total into the profit and loss sheet, saves the rows,
                // and recalculates that sheet.
                case "PL_AOI":
                    {
                        // Row 12, column 6 of the profit and loss sheet receives the total.
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtPL_AOI.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Unlike the other saving cases, only detail rows with a nonzero amount are kept.
                case "PL_OthEx":
                    {
                        // Row 82, column 6 receives the total, even though the zero rows are not
                        // saved below.
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            // Rows whose column 1 is zero, blank or non-numeric are skipped, so
                            // the table holds only rows that carry an amount.
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 1].Value)) != 0)
                            {
                                {
                                    var row = dtPL_OthEx.NewRow();
                                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row["AY"] = TPITRMod1.strAY;
                                    row["Description"] = ITRDetailsTag;
                                    row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                                    row["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 1].Value));
                                    row["ITRType"] = "ITR-3";
                                    dtPL_OthEx.Rows.Add(row);
                                }
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Two numeric columns are saved here, and the total goes to row 83.
                case "PL_BadD":
                    {
                        // Row 83, column 6 of the profit and loss sheet receives the entered
                        // total.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtPL_BadD.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                            // Both amount columns go through Conversion.Val, so blanks are stored
                            // as 0.
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // This case saves ten columns, and only the last one is converted to a number.
                case "PL_OthBadD":
                    {
                        // Row 84, column 6 of the profit and loss sheet receives the entered
                        // total.
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int j = 0; j <= J; j++)
                        {
                            var row = dtPL_OthBadD.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[j, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[j, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[j, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[j, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[j, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[j, 8].Text;
                            // The tenth column holds the amount, so it is the only one stored as a
                            // number.
                            row["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 9].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // The total goes to row 118 of the profit and loss sheet, and five columns are
                // saved.
                case "PL_44AE":
                    {
                        // Row 118, column 6 receives the entered total before the table is
                        // rebuilt.
                        sprPLAccount_Sheet1.Cells[118, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        {
                            int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (int j = 0; j <= J; j++)
                            {
                                var row = dtPL_44AE.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["Description"] = ITRDetailsTag;
                                row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                                row["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                                row["Col3"] = sprITRDetails_Sheet1.Cells[j, 2].Text;
                                // Only the fourth column is converted to a number. The others stay
                                // as display text.
                                row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Text);
                                row["Col5"] = sprITRDetails_Sheet1.Cells[j, 4].Text;
                                row["ITRType"] = "ITR-3";
                                dtPL_44AE.Rows.Add(row);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // This copies the entered total into the business schedule sheet, saves the rows,
                // and recalculates that sheet.
                case "BP_Exempt":
                    {
                        // Row 28, column 5 of the business schedule sheet receives the total, with
                        // 0 for blank text.
                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtBP_Exempt.Clear();
                            int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (int j = 0; j <= J; j++)
                            {
                                var row = dtBP_Exempt.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["Description"] = ITRDetailsTag;
                                row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                                row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                                row["ITRType"] = "ITR-3";
                                dtBP_Exempt.Rows.Add(row);
                            }
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                // This is the same pattern as the previous case, writing to row 7 of the business
                // schedule sheet.
                case "BP_IncCredited":
                    {
                        // Column 0 of the details sheet is set to unlocked before anything else in
                        // this case. It stays unlocked after the handler returns.
                        sprITRDetails_Sheet1.Columns[0].Locked = false;
                        // Row 7, column 5 of the business schedule sheet receives the entered
                        // total.
                        sprSchBP_Sheet1.Cells[7, 5].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtBP_IncCredited.Clear();
                            int J = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (int j = 0; j <= J; j++)
                            {
                                var row = dtBP_IncCredited.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["Description"] = ITRDetailsTag;
                                row["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                                row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Text);
                                row["ITRType"] = "ITR-3";
                                dtBP_IncCredited.Rows.Add(row);
                            }
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }
            }

            // Every case ends here with nothing returned. The results live only in the sheet cells
            // and DataTables that were written.
            return;
        }
    }
}

/*
 * Saves what the user entered in a shared pop-up detail grid back to the ITR-7 form when the
 * confirm button is pressed. ITRDetailsTag is the key that picks which schedule the grid was
 * opened for. Most branches empty that schedule's DataTable and rebuild it from the grid's rows.
 * Each rebuilt row is stamped with the assessee number, the assessment year, the tag and an ITR
 * type label. Most branches also push a total, a larger-of value or a capped value into a cell of
 * the matching main sheet. Some then call that sheet's Change handler so it can react to the new
 * figure.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs when the user confirms the detail panel. Its only inputs are the tag, the detail
        /// grid, the txtITRDetails text box and the TPITRMod1 assessee fields. Its results are the
        /// rebuilt DataTables and the cells it writes on the main sheets. The panel is closed
        /// before any branch runs.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            // Invokes the grid's own Change handler with null sender and args, so that handler
            // must accept nulls. Because it runs first, anything it recalculates is done before
            // the branches read txtITRDetails or the grid cells.
            sprITRDetails_Change(null, null);

            // A null tag is turned into an empty string, which matches no case. Any tag with no
            // case here falls through with only the panel hidden and nothing saved.
            switch (ITRDetailsTag ?? "")
            {
                // Rebuilds the other-reserves table from two text columns. The figure in
                // txtITRDetails goes into balance-sheet cell [7,6].
                case "BS_OthRes":
                    {
                        // Clearing first makes each confirm replace the saved rows. Without it,
                        // reopening and confirming the panel would append a second copy of every
                        // row.
                        dtBS_OthRes.Clear();
                        // Rows 0 through NonEmptyRowCount - 1 are copied. With a count of zero the
                        // body never runs and the table is left empty.
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRBS_OthRes = dtBS_OthRes.NewRow();
                            DRBS_OthRes["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRBS_OthRes["AY"] = TPITRMod1.strAY;
                            DRBS_OthRes["Description"] = ITRDetailsTag;
                            // Both columns are stored as the displayed Text, not as parsed
                            // numbers, so the formatting shown in the grid is kept as is.
                            DRBS_OthRes["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRBS_OthRes["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRBS_OthRes["ITRType"] = "ITR-7";
                            dtBS_OthRes.Rows.Add(DRBS_OthRes);
                        }

                        // Conversion.Val reads only the leading numeric part of the text. For
                        // example, "1500" gives 1500, "" gives 0, and "12,500" gives 12 because
                        // the comma stops the parse.
                        sprBalanceSheet_Sheet1.Cells[7, 6].Value = Conversion.Val(txtITRDetails.Text);
                        break;
                    }

                // Same rebuild pattern as above for the expenses schedule. The text-box figure
                // lands in cell [15,1] of the ER sheet.
                case "ER_Expenses":
                    {
                        dtER_Expenses.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRER_Expenses = dtER_Expenses.NewRow();
                            DRER_Expenses["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRER_Expenses["AY"] = TPITRMod1.strAY;
                            DRER_Expenses["Description"] = ITRDetailsTag;
                            DRER_Expenses["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRER_Expenses["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRER_Expenses["ITRType"] = "ITR-7";
                            dtER_Expenses.Rows.Add(DRER_Expenses);
                        }

                        sprSchER_Sheet1.Cells[15, 1].Value = Conversion.Val(txtITRDetails.Text);
                        break;
                    }

                // Same pattern for income credited. The figure goes to BP sheet cell [4,4].
                case "BP_IncCredited":
                    {
                        dtBP_IncCredited.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRBP_IncCredited = dtBP_IncCredited.NewRow();
                            DRBP_IncCredited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRBP_IncCredited["AY"] = TPITRMod1.strAY;
                            DRBP_IncCredited["Description"] = ITRDetailsTag;
                            DRBP_IncCredited["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRBP_IncCredited["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRBP_IncCredited["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(DRBP_IncCredited);
                        }

                        sprSchBP_Sheet1.Cells[4, 4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
                    }

                // Same pattern for exempt income. The figure goes to BP sheet cell [9,4].
                case "BP_Exempt":
                    {
                        dtBP_Exempt.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRBP_Exempt = dtBP_Exempt.NewRow();
                            DRBP_Exempt["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRBP_Exempt["AY"] = TPITRMod1.strAY;
                            DRBP_Exempt["Description"] = ITRDetailsTag;
                            DRBP_Exempt["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRBP_Exempt["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRBP_Exempt["ITRType"] = "ITR-7";
                            dtBP_Exempt.Rows.Add(DRBP_Exempt);
                        }

                        sprSchBP_Sheet1.Cells[9, 4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
                    }

                // Same pattern for expenditure debited.
                case "BP_Expendebited":
                    {
                        dtBP_Expendebited.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRBP_Expendebited = dtBP_Expendebited.NewRow();
                            DRBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRBP_Expendebited["AY"] = TPITRMod1.strAY;
                            DRBP_Expendebited["Description"] = ITRDetailsTag;
                            DRBP_Expendebited["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRBP_Expendebited["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRBP_Expendebited["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(DRBP_Expendebited);
                        }

                        // One figure is written into both row 12 and row 13 of column 4 on the BP
                        // sheet.
                        sprSchBP_Sheet1.Cells[12, 4].Value = Conversion.Val(txtITRDetails.Text);
                        sprSchBP_Sheet1.Cells[13, 4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
                    }

                // Keeps two running totals, one for the amount in grid column 1 and one for the
                // tax in grid column 2. Row 29 of the ER sheet gets amount, tax and their sum. For
                // example, rows (100, 18) and (50, 9) give 150, 27 and 177.
                case "ER_OthInc":
                    {
                        dtER_OthInc.Clear();
                        // Both totals start at zero on every confirm, so earlier confirms are
                        // never added in twice.
                        double dblAmt = 0;
                        double dblAmtTax = 0;

                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow dtr = dtER_OthInc.NewRow();
                            dtr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dtr["AY"] = TPITRMod1.strAY;
                            dtr["Description"] = ITRDetailsTag;
                            dtr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Unlike the text-only branches, Col2 and Col3 hold numbers parsed
                            // with Val. A blank or non-numeric cell is stored as 0.
                            dtr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            dtr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dtr["ITRType"] = "ITR-7";
                            dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            dblAmtTax += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dtER_OthInc.Rows.Add(dtr);
                        }

                        sprSchER_Sheet1.Cells[29, 1].Value = dblAmt;
                        sprSchER_Sheet1.Cells[29, 2].Value = dblAmtTax;
                        sprSchER_Sheet1.Cells[29, 3].Value = dblAmt + dblAmtTax;
                        break;
                    }

                // Rebuilds the other-income table with two text columns.
                case "AI_OthInc":
                    {
                        dtAI_OthInc.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow dtr = dtAI_OthInc.NewRow();
                            dtr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dtr["AY"] = TPITRMod1.strAY;
                            dtr["Description"] = ITRDetailsTag;
                            dtr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dtr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dtr["ITRType"] = "ITR-7";
                            dtAI_OthInc.Rows.Add(dtr);
                        }

                        // The text-box figure is parsed and then turned back into a string. For
                        // example, "250.50" becomes 250.5 and shows as "250.5" in txtSchAIOthers.
                        txtSchAIOthers.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // For each column j of the LTCG land sheet from index 4 onward, adds grid column 3
                // over the rows whose column 0 equals j - 3. The sum goes into row 8 of that
                // column. For example, rows tagged (1, 1000), (2, 500) and (1, 200) give [8,4] =
                // 1200 and [8,5] = 500.
                case "LTCG_Improve":
                    {
                        for (short j = 4, loopTo = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); j <= loopTo; j++)
                        {
                            // The sum restarts at zero for each sheet column, so each one only
                            // gets the rows tagged with its own number.
                            double dblAmt = 0;
                            for (short i = 0, loopTo1 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
                            {
                                // The cell's object value is compared with the integer j - 3,
                                // which is at least 1. A blank column 0 therefore never adds to
                                // any sheet column.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, j - 3, false))
                                    dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            }

                            sprLTCGLand_Sheet1.Cells[8, j].Value = dblAmt;
                        }

            // --- ITR 2
            dtLTCG_Improve.Clear();
            // Rebuilds the improvement table. Col1, Col2 and Col4 are parsed numbers and Col3 is
            // text. These rows carry "ITR-2" in ITRType, not "ITR-7".
            for (short i = 0, loopTo2 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i++)
            {
                DataRow dtr = dtLTCG_Improve.NewRow();
                dtr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dtr["AY"] = TPITRMod1.strAY;
                dtr["Description"] = ITRDetailsTag;
                dtr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                dtr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                dtr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                dtr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                dtr["ITRType"] = "ITR-2";
                dtLTCG_Improve.Rows.Add(dtr);
            }

            break;
                    }

                case "LTCG_Land":
                    {
                        // --- ITR 5
                        dtLTCG_Land.Clear();
                        // Copies all nine grid columns as text and labels the rows "ITR-5". No
                        // sheet cell is written and no Change handler is called in this branch.
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow dtr = dtLTCG_Land.NewRow();
                            dtr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dtr["AY"] = TPITRMod1.strAY;
                            dtr["Description"] = ITRDetailsTag;
                            dtr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dtr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dtr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dtr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dtr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dtr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dtr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dtr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dtr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dtr["ITRType"] = "ITR-5";
                            dtLTCG_Land.Rows.Add(dtr);
                        }

                        break;
                    }

                // Only the first grid row feeds the sheet.
                case "LTCG_2a":
                    {
                        // IIf picks the larger of grid cells [0,0] and [0,1] for LTCG cell [1,4].
                        // For example, 800 and 650 give 800. Both argument values are computed
                        // before IIf chooses.
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtLTCG_2a.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRLTCG_2a = dtLTCG_2a.NewRow();
                            DRLTCG_2a["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRLTCG_2a["AY"] = TPITRMod1.strAY;
                            DRLTCG_2a["Description"] = ITRDetailsTag;
                            DRLTCG_2a["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            DRLTCG_2a["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            DRLTCG_2a["ITRType"] = "ITR-7";
                            dtLTCG_2a.Rows.Add(DRLTCG_2a);
                        }

                        // Calls the LTCG sheet's Change handler after [1,4] and the table are set.
                        // It is passed null sender and args.
                        sprLTCG_Change(null, null);
                        break;
                    }

                // Caps the entered deduction by the amount in the row above it.
                case "LTCG_2dDed":
                    {
                        // Cell [4,4] gets the smaller of the text-box figure and cell [3,4]. For
                        // example, a deduction of 5000 against 3000 gives 3000, and 2000 against
                        // 3000 gives 2000. When the two are equal, the text-box figure is taken,
                        // which is the same number.
                        sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_2dDed.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRLTCG_2dDed = dtLTCG_2dDed.NewRow();
                            DRLTCG_2dDed["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRLTCG_2dDed["AY"] = TPITRMod1.strAY;
                            DRLTCG_2dDed["Description"] = ITRDetailsTag;
                            DRLTCG_2dDed["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Col1 is kept as text and Col2 as a number parsed with Val.
                            DRLTCG_2dDed["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            DRLTCG_2dDed["ITRType"] = "ITR-7";
                            dtLTCG_2dDed.Rows.Add(DRLTCG_2dDed);
                        }

                        break;
                    }

                // Same cap, with [13,4] limiting [14,4]. This branch writes no DataTable.
                case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Same cap, with [23,4] limiting [24,4]. No table is rebuilt.
                case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Same cap, but the limit comes from row 37, two rows above the target row 39.
                case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Same cap, with [42,4] limiting [43,4].
                case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Same cap, with [57,4] limiting [58,4].
                case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Same cap, with [71,4] limiting [73,4].
                case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Caps the figure by cell [72,4] into [73,4]. It then rebuilds its table and calls
                // the LTCG Change handler.
                case "LTCG_10dDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = Conversion.Val(txtITRDetails.Text);
                        sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_10dDed.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRLTCG_10dDed = dtLTCG_10dDed.NewRow();
                            DRLTCG_10dDed["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRLTCG_10dDed["AY"] = TPITRMod1.strAY;
                            DRLTCG_10dDed["Description"] = ITRDetailsTag;
                            DRLTCG_10dDed["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Col2 is parsed from the cell's Text rather than its Value, so the
                            // number comes from what the grid displays.
                            DRLTCG_10dDed["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DRLTCG_10dDed["ITRType"] = "ITR-7";
                            dtLTCG_10dDed.Rows.Add(DRLTCG_10dDed);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                // Splits the amounts in grid column 4 by the flag in column 5. Rows whose flag is
                // exactly "Yes" are added into [76,4], and all other rows into [76,5].
                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[76, 4].Value = Conversion.Val(txtITRDetails.Text);

                        dtLTCG_DeemedInc.Clear();
                        double dblTaxableWithBen = 0;
                        double dblTaxableWithoutBen = 0;
                        dtLTCG_DeemedInc.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRLTCG_DeemedInc = dtLTCG_DeemedInc.NewRow();
                            DRLTCG_DeemedInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRLTCG_DeemedInc["AY"] = TPITRMod1.strAY;
                            DRLTCG_DeemedInc["Description"] = ITRDetailsTag;
                            DRLTCG_DeemedInc["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRLTCG_DeemedInc["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRLTCG_DeemedInc["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            DRLTCG_DeemedInc["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            DRLTCG_DeemedInc["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            DRLTCG_DeemedInc["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            // CompareString with a false text-compare flag is a binary,
                            // case-sensitive match. So "yes", "YES", "No" and blank all count as
                            // without. For example, (1000, "Yes"), (400, "No") and (250, "") give
                            // 1000 and 650.
                            if (Operators.CompareString(sprITRDetails_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                            {
                                dblTaxableWithBen += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            }
                            else
                            {
                                dblTaxableWithoutBen += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            }

                            DRLTCG_DeemedInc["ITRType"] = "ITR-7";
                            dtLTCG_DeemedInc.Rows.Add(DRLTCG_DeemedInc);
                        }
                        // This overwrites the text-box figure written into [76,4] at the start of
                        // the branch with the summed "Yes" amounts.
                        sprLTCG_Sheet1.Cells[76, 4].Value = dblTaxableWithBen;
                        sprLTCG_Sheet1.Cells[76, 5].Value = dblTaxableWithoutBen;
                        break;
                    }

                // For each LTCG land column from index 4, adds grid column 2 over the rows whose
                // column 0 equals j - 3. The total is written into row 12 as a button cell.
                case "LTCG_LandDed":
                    {
                        for (short j = 4, loopTo3 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); j <= loopTo3; j++)
                        {
                            // A new ButtonCellType is made for each column, because the caption is
                            // held on the cell-type object. One shared instance would give every
                            // cell the same caption.
                            var objCellType = new ButtonCellType();
                            double dbl = 0;
                            for (short i = 0, loopTo4 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo4; i++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, j - 3, false))
                                    dbl += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            }

                            // A zero total shows the caption "Details" with value 0. Otherwise the
                            // caption is the total itself, so 1250.5 reads "1250.5", and Value
                            // holds the number.
                            if (dbl == 0d)
                            {
                                objCellType.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, j].CellType = objCellType;
                                sprLTCGLand_Sheet1.Cells[12, j].Value = 0;
                            }
                            else
                            {
                                objCellType.Text = Conversions.ToString(dbl);
                                sprLTCGLand_Sheet1.Cells[12, j].CellType = objCellType;
                                sprLTCGLand_Sheet1.Cells[12, j].Value = dbl;
                            }
                        }

                        // Saves the entries with Col1 and Col2 as text and Col3 as a parsed
                        // number.
                        dtLTCG_LandDed.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRLTCG_LandDed1 = dtLTCG_LandDed.NewRow();
                            DRLTCG_LandDed1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRLTCG_LandDed1["AY"] = TPITRMod1.strAY;
                            DRLTCG_LandDed1["Description"] = ITRDetailsTag;
                            DRLTCG_LandDed1["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRLTCG_LandDed1["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRLTCG_LandDed1["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            DRLTCG_LandDed1["ITRType"] = "ITR-7";
                            dtLTCG_LandDed.Rows.Add(DRLTCG_LandDed1);
                        }
                        // Calls the land sheet's Change handler after row 12 and the table are
                        // updated.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // Shows the text-box figure on STCG cell [52,4] as a button caption. The caption
                // reads "Details" when the figure parses to 0.
                case "STCG_DeemedCG":
                    {
                        var objCellType = new ButtonCellType();
                        // An empty or non-numeric text box parses to 0, so it also gets the
                        // "Details" caption.
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            objCellType.Text = "Details";
                            sprSTCG_Sheet1.Cells[52, 4].CellType = objCellType;
                            sprSTCG_Sheet1.Cells[52, 4].Value = 0;
                        }
                        else
                        {
                            objCellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[52, 4].CellType = objCellType;
                            sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }
                        dtSTCG_DeemedCG.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRSTCG_DeemedCG = dtSTCG_DeemedCG.NewRow();
                            DRSTCG_DeemedCG["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRSTCG_DeemedCG["AY"] = TPITRMod1.strAY;
                            DRSTCG_DeemedCG["Description"] = ITRDetailsTag;
                            DRSTCG_DeemedCG["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DRSTCG_DeemedCG["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DRSTCG_DeemedCG["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Col4 and Col5 are numbers parsed from the displayed Text. Col1 to
                            // Col3 stay as text.
                            DRSTCG_DeemedCG["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            DRSTCG_DeemedCG["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            DRSTCG_DeemedCG["ITRType"] = "ITR-7";
                            dtSTCG_DeemedCG.Rows.Add(DRSTCG_DeemedCG);
                        }

                        break;
                    }

                // Same button-caption handling as the deemed branch, on STCG cell [49,4].
                case "STCG_6FDed":
                    {
                        var objCellType = new ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            objCellType.Text = "Details";
                            sprSTCG_Sheet1.Cells[49, 4].CellType = objCellType;
                            sprSTCG_Sheet1.Cells[49, 4].Value = 0;
                        }
                        else
                        {
                            objCellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[49, 4].CellType = objCellType;
                            sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }
                        dtSTCG_6FDed.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRSTCG_6FDed = dtSTCG_6FDed.NewRow();
                            DRSTCG_6FDed["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRSTCG_6FDed["AY"] = TPITRMod1.strAY;
                            DRSTCG_6FDed["Description"] = ITRDetailsTag;
                            DRSTCG_6FDed["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Col2 is stored as a number parsed from the cell's Text.
                            DRSTCG_6FDed["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DRSTCG_6FDed["ITRType"] = "ITR-7";
                            dtSTCG_6FDed.Rows.Add(DRSTCG_6FDed);
                        }

                        break;
                    }

                // Copies nine text columns labelled "ITR-7". This branch writes no sheet cell.
                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow drSTCG_Land = dtSTCG_Land.NewRow();
                            drSTCG_Land["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drSTCG_Land["AY"] = TPITRMod1.strAY;
                            drSTCG_Land["Description"] = ITRDetailsTag;
                            drSTCG_Land["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drSTCG_Land["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drSTCG_Land["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drSTCG_Land["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            drSTCG_Land["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drSTCG_Land["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            drSTCG_Land["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            drSTCG_Land["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            drSTCG_Land["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            drSTCG_Land["ITRType"] = "ITR-7";
                            dtSTCG_Land.Rows.Add(drSTCG_Land);
                        }

                        break;
                    }

                // Per-column totals, as in the LTCG land deductions, written into row 11 of the
                // STCG land sheet. Here column 0 is matched numerically through Val.
                case "STCG_LandDed":
                    {
                        for (short j = 4, loopTo5 = (short)(sprSTCGLand_Sheet1.ColumnCount - 1); j <= loopTo5; j++)
                        {
                            var objCellType = new ButtonCellType();
                            double dblAmt = 0;
                            for (short i = 0, loopTo6 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo6; i++)
                            {
                                // Val turns the cell into a number before comparing. Text "2" then
                                // matches j = 5, while blank or non-numeric cells give 0 and never
                                // match.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value) == j - 3)
                                    dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            }

                            // A zero total shows "Details" with value 0. A non-zero total becomes
                            // both the caption and the value.
                            if (dblAmt == 0d)
                            {
                                objCellType.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, j].CellType = objCellType;
                                sprSTCGLand_Sheet1.Cells[11, j].Value = 0;
                            }
                            else
                            {
                                objCellType.Text = Conversions.ToString(dblAmt);
                                sprSTCGLand_Sheet1.Cells[11, j].CellType = objCellType;
                                sprSTCGLand_Sheet1.Cells[11, j].Value = dblAmt;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow drSTCG_LandDed = dtSTCG_LandDed.NewRow();

                            drSTCG_LandDed["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drSTCG_LandDed["AY"] = TPITRMod1.strAY;
                            drSTCG_LandDed["Description"] = ITRDetailsTag;
                            // Col1 is stored as a parsed number here, while the LTCG land
                            // deductions branch stores the same column as text.
                            drSTCG_LandDed["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            drSTCG_LandDed["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drSTCG_LandDed["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            drSTCG_LandDed["ITRType"] = "ITR-7";
                            dtSTCG_LandDed.Rows.Add(drSTCG_LandDed);
                        }

                        // Calls the STCG land sheet's Change handler after row 11 and the table
                        // are updated.
                        sprSTCGLand_Change(null, null);
                        break;
                    }

                // Same larger-of rule as LTCG_2a, applied to STCG cell [1,4]. For example, grid
                // row 0 with 300 and 450 gives 450.
                case "STCG_2a":
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtSTCG_2a.Clear();
                        for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            DataRow DRSTCG_2a = dtSTCG_2a.NewRow();
                            DRSTCG_2a["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DRSTCG_2a["AY"] = TPITRMod1.strAY;
                            DRSTCG_2a["Description"] = ITRDetailsTag;
                            DRSTCG_2a["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            DRSTCG_2a["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            DRSTCG_2a["ITRType"] = "ITR-7";
                            dtSTCG_2a.Rows.Add(DRSTCG_2a);
                        }

                        // Calls the STCG sheet's Change handler last, after the cell and the table
                        // are in place.
                        sprSTCG_Change(null, null);
                        break;
                    }
            }
        }
    }
}

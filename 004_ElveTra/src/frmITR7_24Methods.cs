/*
 * Copies the rows typed into the sprITRDetails detail grid into the DataTable chosen by
 * ITRDetailsTag, then writes a summary figure into a cell of one of the schedule spreadsheets. The
 * summary is the txtITRDetails total, a total computed from grid columns, or that total capped by
 * a figure already on the schedule. Every stored row is keyed by TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY and carries the tag as its Description. Each table is cleared before it is
 * refilled, so the grid replaces the stored details for that tag. Some branches then call the
 * schedule's own Change handler so cells that depend on the new figure are recomputed.
 */
namespace ElveTra {
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Data;
    using System.Windows.Forms;
    using FarPoint.Win.Spread.CellType;
    using Word = Microsoft.Office.Interop.Word;

    public partial class frmITR7_24 : System.Windows.Forms.Form {

        /// <summary>
        /// Runs when the user confirms the detail pop-up. ITRDetailsTag must already name the
        /// schedule item that opened the grid. A tag that matches no case falls through the switch:
        /// the pop-up is hidden and sprITRDetails_Change still runs, but no table or schedule cell
        /// is touched.
        /// </summary>
        private void btnITRDetails_Click(object sender, System.EventArgs e) {

            // Running totals used only by the ER_OthInc branch, one for grid column 1 and one for
            // grid column 2. They start at zero on every click, so earlier clicks never add to
            // them.
            double curTotlLand = 0, curTotlBldg = 0;
            DataRow dr;
            int j;
            // Hides the detail group box first, so the pop-up closes even when the tag matches no
            // case below.
            grbITRDetails.Visible = false;

            // Runs the grid's change logic before anything is read, so txtITRDetails and the grid
            // reflect the latest edits. Several branches below rely on txtITRDetails as their
            // total.
            this.sprITRDetails_Change(null, null);

            // Each case uses the same pattern: clear the tag's DataTable, add one row per used
            // grid row, then push a figure to the schedule. NonEmptyRowCount bounds every loop, so
            // an empty grid leaves the table cleared and adds no rows.
            switch (ITRDetailsTag) {
                case "BS_OthRes":
                    dtBS_OthRes.Clear();
                    // Loops from 0 to NonEmptyRowCount - 1. With two used rows it visits rows 0
                    // and 1. Columns 0 and 1 are stored as display text, not as numbers.
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtBS_OthRes.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtBS_OthRes.Rows.Add(dr);
                    }
                    // Conversion.Val reads the leading number in the text and gives 0 for text
                    // that does not start with a number. A blank total therefore writes 0 into the
                    // balance sheet cell.
                    sprBalanceSheet.Sheets[0].Cells[7, 6].Value = Conversion.Val(txtITRDetails.Text);
                    break;
                case "ER_Expenses":
                    dtER_Expenses.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtER_Expenses.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtER_Expenses.Rows.Add(dr);
                    }
                    sprSchER.Sheets[0].Cells[15, 1].Value = Conversion.Val(txtITRDetails.Text);
                    break;
                case "BP_IncCredited":
                    dtBP_IncCredited.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtBP_IncCredited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtBP_IncCredited.Rows.Add(dr);
                    }
                    // Rows 4, 9 and 12 to 13 of column 4 on sprSchBP each receive the total for a
                    // different tag, so each tag owns a fixed cell there.
                    sprSchBP.Sheets[0].Cells[4, 4].Value = Conversion.Val(txtITRDetails.Text);
                    break;
                case "BP_Exempt":
                    dtBP_Exempt.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtBP_Exempt.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtBP_Exempt.Rows.Add(dr);
                    }
                    sprSchBP.Sheets[0].Cells[9, 4].Value = Conversion.Val(txtITRDetails.Text);
                    break;
                case "BP_Expendebited":
                    dtBP_Expendebited.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtBP_Expendebited.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtBP_Expendebited.Rows.Add(dr);
                    }
                    // The same total is written to two rows of the BP schedule, row 12 and row 13
                    // of column 4.
                    sprSchBP.Sheets[0].Cells[12, 4].Value = Conversion.Val(txtITRDetails.Text);
                    sprSchBP.Sheets[0].Cells[13, 4].Value = Conversion.Val(txtITRDetails.Text);
                    break;
                case "ER_OthInc":
                    dtER_OthInc.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtER_OthInc.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        // Unlike the text-only branches, columns 1 and 2 are stored as numbers
                        // through Conversion.Val, so non-numeric cells are saved as 0.
                        dr["Col2"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 1].Value);
                        dr["Col3"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 2].Value);
                        dr["ITRType"] = "ITR-7";
                        // Adds each row's two amounts to the running totals, for example rows
                        // (1000, 2000) and (500, 0) give 1500 and 2000.
                        curTotlLand += Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 1].Value);
                        curTotlBldg += Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 2].Value);
                        dtER_OthInc.Rows.Add(dr);
                    }
                    // Writes the two column totals and their sum to row 29 of the ER schedule.
                    // With the totals above, columns 1 to 3 receive 1500, 2000 and 3500. This
                    // branch computes its own figures and does not read txtITRDetails.
                    sprSchER.Sheets[0].Cells[29, 1].Value = curTotlLand;
                    sprSchER.Sheets[0].Cells[29, 2].Value = curTotlBldg;
                    sprSchER.Sheets[0].Cells[29, 3].Value = curTotlLand + curTotlBldg;
                    break;
                case "AI_OthInc":
                    dtAI_OthInc.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtAI_OthInc.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtAI_OthInc.Rows.Add(dr);
                    }
                    // The total is passed through Val and back to a string, so text such as
                    // "12abc" is shown as 12.
                    this.txtSchAIOthers.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                    break;

                case "LTCG_Improve":
                    // Schedule columns from 4 onward each hold one land item. Grid column 0 names
                    // the item by number, so column j matches item j - 3: column 4 is item 1,
                    // column 5 is item 2.
                    for (j = 4; j <= sprLTCGLand.Sheets[0].ColumnCount - 1; j++) {
                        double curTotlImprove = 0;
                        for (int row = 0; row <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; row++) {
                            // ConditionalCompareObjectEqual compares the cell value with the item
                            // number using binary text comparison. Only rows tagged with this
                            // column's item add their column 3 amount to its total.
                            if (Operators.ConditionalCompareObjectEqual(sprITRDetails.Sheets[0].Cells[row, 0].Value, j - 3, false)) {
                                curTotlImprove += Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 3].Value);
                            }
                        }
                        // Row 8 of each item column gets that item's improvement total, or 0 when
                        // no grid row names it, so stale totals are overwritten on every click.
                        sprLTCGLand.Sheets[0].Cells[8, j].Value = curTotlImprove;
                    }

                    // The table is filled only after the schedule totals are written. Both passes
                    // read the same grid, so their order does not change the result.
                    dtLTCG_Improve.Clear();
                    for (int row = 0; row <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; row++) {
                        dr = dtLTCG_Improve.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        // Item number and amount are saved as numbers, while column 2 is kept as
                        // text.
                        dr["Col1"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 0].Value);
                        dr["Col2"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 1].Value);
                        dr["Col3"] = sprITRDetails.Sheets[0].Cells[row, 2].Text;
                        dr["Col4"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 3].Value);
                        dr["ITRType"] = "ITR-2";
                        dtLTCG_Improve.Rows.Add(dr);
                    }
                    break;
                // All nine grid columns are stored as text. This branch writes nothing to a
                // schedule.
                case "LTCG_Land":
                    dtLTCG_Land.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_Land.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["Col3"] = sprITRDetails.Sheets[0].Cells[i, 2].Text;
                        dr["Col4"] = sprITRDetails.Sheets[0].Cells[i, 3].Text;
                        dr["Col5"] = sprITRDetails.Sheets[0].Cells[i, 4].Text;
                        dr["Col6"] = sprITRDetails.Sheets[0].Cells[i, 5].Text;
                        dr["Col7"] = sprITRDetails.Sheets[0].Cells[i, 6].Text;
                        dr["Col8"] = sprITRDetails.Sheets[0].Cells[i, 7].Text;
                        dr["Col9"] = sprITRDetails.Sheets[0].Cells[i, 8].Text;
                        dr["ITRType"] = "ITR-5";
                        dtLTCG_Land.Rows.Add(dr);
                    }
                    break;


                case "LTCG_2a":
                    // Interaction.IIf evaluates both values and returns the larger of row 0's
                    // columns 0 and 1. For example, 500000 and 450000 give 500000. Only grid row 0
                    // is read for this figure.
                    sprLTCG.Sheets[0].Cells[1, 4].Value = Interaction.IIf((Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value) > Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 1].Value)), Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value), Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 1].Value));

                    // Each added row is built from grid row 0, columns 0 and 1, not from row i, so
                    // the stored rows all carry row 0's values.
                    dtLTCG_2a.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_2a.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value);
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[0, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtLTCG_2a.Rows.Add(dr);
                    }
                    // Recalculates the LTCG sheet so cells that depend on row 1, column 4 pick up
                    // the new figure.
                    this.sprLTCG_Change(null, null);
                    break;
                case "LTCG_2dDed":
                    // Caps the deduction at the amount in row 3, column 4. With a typed total of
                    // 150000 and 100000 in row 3, row 4 gets 100000. With a total of 80000 it gets
                    // 80000.
                    sprLTCG.Sheets[0].Cells[4, 4].Value = Interaction.IIf((Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG.Sheets[0].Cells[3, 4].Value)), Conversion.Val(sprLTCG.Sheets[0].Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));

                    dtLTCG_2dDed.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_2dDed.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 1].Value);
                        dr["ITRType"] = "ITR-7";
                        dtLTCG_2dDed.Rows.Add(dr);
                    }
                    break;
                case "LTCG_3dDed":
                    // This and the following Ded cases only write the capped figure to the first
                    // sheet. They store no detail rows and call no Change handler. Each target row
                    // is capped by the cell in a fixed row above it.
                    sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[13, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_4dDed":
                    this.sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[23, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_5eDed":
                    // Here the cap comes from row 37 while the result goes to row 39, two rows
                    // below it rather than one.
                    this.sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[37, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_6bDed":
                    this.sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[42, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_7dDed":
                    this.sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[57, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_8eDed":
                    this.sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[71, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(this.txtITRDetails.Text));
                    break;
                case "LTCG_10dDed":
                    // This cell is first set to the raw total and then overwritten by the capped
                    // value on the next line, so only the capped value remains.
                    this.sprLTCG_Sheet1.Cells[95, 4].Value = Conversion.Val(this.txtITRDetails.Text);
                    this.sprLTCG_Sheet1.Cells[95, 4].Value = Interaction.IIf((Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[94, 4].Value)), Conversion.Val(this.sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(this.txtITRDetails.Text));

                    dtLTCG_10dDed.Clear();
                    // Column 1 is read through its display text, so formatted text is what Val
                    // parses here.
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_10dDed.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 1].Text);
                        dr["ITRType"] = "ITR-7";
                        dtLTCG_10dDed.Rows.Add(dr);
                    }
                    sprLTCG_Change(null, null);
                    break;
                case "LTCG_DeemedInc":
                    // The deemed-income total is written without any cap.
                    this.sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(this.txtITRDetails.Text);

                    dtLTCG_DeemedInc.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_DeemedInc.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        // Column 2 is stored as the raw cell value, neither text nor
                        // Val-converted, unlike the columns around it.
                        dr["Col3"] = sprITRDetails.Sheets[0].Cells[i, 2].Value;
                        dr["Col4"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 3].Value);
                        dr["Col5"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 4].Value);
                        dr["ITRType"] = "ITR-7";
                        dtLTCG_DeemedInc.Rows.Add(dr);
                    }
                    break;
                case "LTCG_LandDed":
                    // Builds per-item deduction totals from grid column 2, matching grid column 0
                    // to item j - 3 as in the improvement branch, and writes them to row 12.
                    for (j = 4; j <= sprLTCGLand.Sheets[0].ColumnCount - 1; j++) {
                        // A new button cell type is made for each column, so changing one column's
                        // caption never alters another column's button.
                        var lndDeduction = new ButtonCellType();
                        double curTotlDed = 0;
                        for (int row = 0; row <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; row++) {
                            if (Operators.ConditionalCompareObjectEqual(sprITRDetails.Sheets[0].Cells[row, 0].Value, j - 3, false)) {
                                curTotlDed += Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 2].Value);
                            }
                        }

                        // A zero total shows the caption "Details" with value 0, so the button can
                        // still be clicked to open the grid. A non-zero total such as 25000 shows
                        // "25000" as the caption and also stores it as the cell value.
                        if (curTotlDed == 0) {
                            lndDeduction.Text = "Details";
                            sprLTCGLand.Sheets[0].Cells[12, j].CellType = lndDeduction;
                            sprLTCGLand.Sheets[0].Cells[12, j].Value = 0;
                        }
                        else {
                            lndDeduction.Text = curTotlDed.ToString();
                            sprLTCGLand.Sheets[0].Cells[12, j].CellType = lndDeduction;
                            sprLTCGLand.Sheets[0].Cells[12, j].Value = curTotlDed;
                        }
                    }

                    dtLTCG_LandDed.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtLTCG_LandDed.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["Col3"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 2].Value);
                        dr["ITRType"] = "ITR-7";
                        dtLTCG_LandDed.Rows.Add(dr);
                    }
                    // Recalculates the land schedule so dependent rows use the new row 12
                    // deductions.
                    sprLTCGLand_Change(null, null);
                    break;

                case "STCG_DeemedCG":
                    var dCG50 = new ButtonCellType();
                    // The same button pattern applies to a single cell, row 50, column 4. A total
                    // of 0 or non-numeric text shows "Details". Otherwise the numeric total
                    // becomes both caption and value.
                    if (Conversion.Val(this.txtITRDetails.Text) == 0) {
                        dCG50.Text = "Details";
                        sprSTCG.Sheets[0].Cells[50, 4].CellType = dCG50;
                        sprSTCG.Sheets[0].Cells[50, 4].Value = 0;
                    }
                    else {
                        dCG50.Text = Conversion.Val(this.txtITRDetails.Text).ToString();
                        sprSTCG.Sheets[0].Cells[50, 4].CellType = dCG50;
                        sprSTCG.Sheets[0].Cells[50, 4].Value = Conversion.Val(this.txtITRDetails.Text);
                    }

                    // Columns 0 to 2 are stored as text, and columns 3 and 4 as numbers parsed
                    // from their display text.
                    dtSTCG_DeemedCG.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtSTCG_DeemedCG.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["Col3"] = sprITRDetails.Sheets[0].Cells[i, 2].Text;
                        dr["Col4"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 3].Text);
                        dr["Col5"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 4].Text);
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_DeemedCG.Rows.Add(dr);
                    }
                    break;
                case "STCG_6FDed":
                    var cFDed47 = new ButtonCellType();
                    // Uses the same button logic as the deemed-gain case, applied to row 47,
                    // column 4 of the STCG sheet.
                    if (Conversion.Val(this.txtITRDetails.Text) == 0) {
                        cFDed47.Text = "Details";
                        sprSTCG.Sheets[0].Cells[47, 4].CellType = cFDed47;
                        sprSTCG.Sheets[0].Cells[47, 4].Value = 0;
                    }
                    else {
                        cFDed47.Text = Conversion.Val(this.txtITRDetails.Text).ToString();
                        sprSTCG.Sheets[0].Cells[47, 4].CellType = cFDed47;
                        sprSTCG.Sheets[0].Cells[47, 4].Value = Conversion.Val(this.txtITRDetails.Text);
                    }

                    dtSTCG_6FDed.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtSTCG_6FDed.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 1].Text);
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_6FDed.Rows.Add(dr);
                    }
                    break;
                // The short-term land details are stored as nine text columns with no schedule
                // update.
                case "STCG_Land":
                    dtSTCG_Land.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtSTCG_Land.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = sprITRDetails.Sheets[0].Cells[i, 0].Text;
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["Col3"] = sprITRDetails.Sheets[0].Cells[i, 2].Text;
                        dr["Col4"] = sprITRDetails.Sheets[0].Cells[i, 3].Text;
                        dr["Col5"] = sprITRDetails.Sheets[0].Cells[i, 4].Text;
                        dr["Col6"] = sprITRDetails.Sheets[0].Cells[i, 5].Text;
                        dr["Col7"] = sprITRDetails.Sheets[0].Cells[i, 6].Text;
                        dr["Col8"] = sprITRDetails.Sheets[0].Cells[i, 7].Text;
                        dr["Col9"] = sprITRDetails.Sheets[0].Cells[i, 8].Text;
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_Land.Rows.Add(dr);
                    }
                    break;
                case "STCG_LandDed":
                    // Mirrors the long-term land deduction, but writes to row 11 of sprSTCGLand.
                    for (j = 4; j <= sprSTCGLand.Sheets[0].ColumnCount - 1; j++) {
                        var cgLandDed = new ButtonCellType();
                        double curTotlConst = 0;
                        for (int row = 0; row <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; row++) {
                            // Matches rows with Conversion.Val instead of an object comparison, so
                            // a column 0 holding numeric text such as "2" also counts for item 2,
                            // column 5.
                            if (Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 0].Value) == j - 3) {
                                curTotlConst += Conversion.Val(sprITRDetails.Sheets[0].Cells[row, 2].Value);
                            }
                        }
                        // A zero total gives a "Details" button with value 0. Otherwise the total
                        // is shown as the caption and stored as the value.
                        if (curTotlConst == 0) {
                            cgLandDed.Text = "Details";
                            sprSTCGLand.Sheets[0].Cells[11, j].CellType = cgLandDed;
                            sprSTCGLand.Sheets[0].Cells[11, j].Value = 0;
                        }
                        else {
                            cgLandDed.Text = curTotlConst.ToString();
                            sprSTCGLand.Sheets[0].Cells[11, j].CellType = cgLandDed;
                            sprSTCGLand.Sheets[0].Cells[11, j].Value = curTotlConst;
                        }
                    }

                    dtSTCG_LandDed.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtSTCG_LandDed.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 0].Value);
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[i, 1].Text;
                        dr["Col3"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[i, 2].Value);
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_LandDed.Rows.Add(dr);
                    }
                    // Recalculates the short-term land sheet so its totals use the new row 11
                    // deductions.
                    sprSTCGLand_Change(null, null);
                    break;
                case "STCG_2a":
                    // Takes the larger of grid row 0's two values into row 1, column 4 of the STCG
                    // sheet, the same rule as the long-term 2a case.
                    sprSTCG.Sheets[0].Cells[1, 4].Value = Interaction.IIf((Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value) > Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 1].Value)), Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value), Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 1].Value));

                    dtSTCG_2a.Clear();
                    for (i = 0; i <= sprITRDetails.Sheets[0].NonEmptyRowCount - 1; i++) {
                        dr = dtSTCG_2a.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = ITRDetailsTag;
                        dr["Col1"] = Conversion.Val(sprITRDetails.Sheets[0].Cells[0, 0].Value);
                        dr["Col2"] = sprITRDetails.Sheets[0].Cells[0, 1].Text;
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_2a.Rows.Add(dr);
                    }
                    // Recalculates the STCG sheet from the updated row 1 figure. This call comes
                    // last, after the detail rows have been stored.
                    this.sprSTCG_Change(null, null);
                    break;

            }
        }


    }
}

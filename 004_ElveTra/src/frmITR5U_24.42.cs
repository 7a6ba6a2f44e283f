/*
 * Writes the contents of a shared detail grid (sprITRDetails) back into the form when its button
 * is clicked. The current ITRDetailsTag picks one DataTable, which is cleared and refilled with
 * one row per non-empty grid row; each row is stamped with the assessee number, assessment year,
 * the tag and a form type. Most cases also put a figure into a fixed cell of one of the main
 * sheets, either the txtITRDetails total or sums worked out from the grid, and then call that
 * sheet's Change handler with null arguments. The grid, the total box, the tag and the loop
 * counter i are form state shared with the rest of the partial class, so the tag must be set and
 * the grid filled before this runs.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Button handler that closes the detail panel and saves its grid. The tag decides which
		/// DataTable is rebuilt, which sheet cell gets the total and which sheet is recalculated.
		/// Cell positions and column meanings are fixed per tag, so changing a sheet's layout means
		/// changing the matching case here.
		/// </summary>
		private void btnITRDetails_Click(object sender, EventArgs e)
		{
			// The group box is hidden before any saving, so it is hidden even for a tag that
			// matches no case.
			grbITRDetails.Visible = false;
			// The grid's own change handler is called directly with null sender and args, so it
			// must not dereference them. It runs before the switch, so anything it does to the
			// grid or the total box happens before those are read below.
			sprITRDetails_Change(null, null);
			string itrDetailsTag = this.ITRDetailsTag;
			// There is no default case, so an unrecognised tag saves nothing and leaves every
			// DataTable as it was.
			switch (itrDetailsTag)
			{
                // Per-column improvement totals. Each detail row names an entry number in column 0
                // and an amount in column 3. The amounts are summed per entry into row 9 of the
                // land sheet.
                case "LTCG_Improve":
				    int loopTo = sprLTCGLand_Sheet1.ColumnCount - 1;
				    // Sheet columns from 4 onward map to entry numbers index - 3, so column 4 is
				    // entry 1 and column 5 is entry 2. For example, detail rows (1, …, 5000), (2,
				    // …, 3000) and (1, …, 2000) give 7000 in column 4 and 3000 in column 5.
				    for (int index = 4; index <= loopTo; index++)
				    {
				        double num = 0.0;
				        int loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				        for (int j = 0; j <= loopTo1; j++)
				        {
				            // Late-bound VB equality between the cell's object value and the
				            // integer, with binary text comparison. Rows whose column 0 matches no
				            // sheet column add to no total.
				            if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, index - 3, false))
				            {
				                num += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Value);
				            }
				        }
				        // The sum is written even when it is 0, so an entry whose rows were all
				        // removed is reset rather than keeping its old total.
				        sprLTCGLand_Sheet1.Cells[9, index].Value = num;
				    }
				    // Clearing first means repeated clicks replace the saved rows instead of
				    // appending duplicates.
				    dtLTCG_Improve.Clear();
				    // With no non-empty rows the bound is -1, the loop body never runs, and the
				    // table is left empty after the Clear.
				    int loopTo2 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (int k = 0; k <= loopTo2; k++)
				    {
				        System.Data.DataRow dataRow = dtLTCG_Improve.NewRow();
				        dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow["AY"] = TPITRMod1.strAY;
				        dataRow["Description"] = ITRDetailsTag;
				        // Col1, Col2 and Col4 are stored as numbers through Val, while Col3 keeps
				        // the cell's display text.
				        dataRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 0].Value);
				        dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 1].Value);
				        dataRow["Col3"] = sprITRDetails_Sheet1.Cells[k, 2].Text;
				        dataRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 3].Value);
				        dataRow["ITRType"] = "ITR-3";
				        dtLTCG_Improve.Rows.Add(dataRow);
				    }
				    // The land sheet is recalculated only after row 9 has been rewritten and the
				    // table rebuilt.
				    sprLTCGLand_Change(null, null);
				    break;
                // Land details are copied as nine text columns. No sheet cell is set from this
                // case.
                case "LTCG_Land":
				    dtLTCG_Land.Clear();
				    int loopTo3 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    // i is not declared in this method; the loop reuses a member of the class,
				    // which is left equal to the non-empty row count when the loop ends.
				    for (i = 0; i <= loopTo3; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow2 = dtLTCG_Land.NewRow();
				        dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow2["AY"] = TPITRMod1.strAY;
				        dataRow2["Description"] = ITRDetailsTag;
				        dataRow2["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow2["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow2["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				        dataRow2["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				        dataRow2["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				        dataRow2["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				        dataRow2["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				        dataRow2["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				        dataRow2["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				        dataRow2["ITRType"] = "ITR-5";
				        dtLTCG_Land.Rows.Add(dataRow2);
				    }
				    break;
                // Writes the box total into row 92, column 4 of the LTCG sheet before rebuilding
                // the table.
                case "LTCG_9dDed":
				    // Val reads only the leading number of the text: "2500" gives 2500, "1,500"
				    // stops at the comma and gives 1, and empty or non-numeric text gives 0.
				    sprLTCG_Sheet1.Cells[92, 4].Value = Conversion.Val(txtITRDetails.Text);
				    dtLTCG_9dDed.Clear();
				    int loopTo4 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo4; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow3 = dtLTCG_9dDed.NewRow();
				        dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow3["AY"] = TPITRMod1.strAY;
				        dataRow3["Description"] = ITRDetailsTag;
				        dataRow3["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        // Col2 is parsed from the cell's display text rather than its stored
				        // value.
				        dataRow3["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow3["ITRType"] = "ITR-5";
				        dtLTCG_9dDed.Rows.Add(dataRow3);
				    }
				    sprLTCG_Change(null, null);
				    break;
                // Same pattern as the case above, but the total goes to row 95, column 4, and the
                // table keeps two text and three numeric columns.
                case "LTCG_DeemedInc":
				    sprLTCG_Sheet1.Cells[95, 4].Value = Conversion.Val(txtITRDetails.Text);
				    dtLTCG_DeemedInc.Clear();
				    int loopTo5 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo5; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow4 = dtLTCG_DeemedInc.NewRow();
				        dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow4["AY"] = TPITRMod1.strAY;
				        dataRow4["Description"] = ITRDetailsTag;
				        dataRow4["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow4["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow4["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
				        dataRow4["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
				        dataRow4["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
				        dataRow4["ITRType"] = "ITR-5";
				        dtLTCG_DeemedInc.Rows.Add(dataRow4);
				    }
				    break;
                // Per-column deduction totals for the LTCG land sheet. The entry number is in
                // column 0 and the amount in column 2, and the results go to row 13 as button
                // cells.
                case "LTCG_LandDed":
				    int loopTo6 = sprLTCGLand_Sheet1.ColumnCount - 1;
				    for (int index = 4; index <= loopTo6; index++)
				    {
				        // A fresh button cell type is made for each column, so each column's
				        // caption is set on its own instance.
				        FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
				        double num2 = 0.0;
				        int loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				        for (int j = 0; j <= loopTo7; j++)
				        {
				            if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, index - 3, false))
				            {
				                num2 += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
				            }
				        }
				        // A zero sum shows the caption "Details" with value 0. Otherwise the
				        // caption is the sum itself, so a total of 15000 shows a button reading
				        // "15000" whose value is 15000.
				        if (num2 == 0.0)
				        {
				            buttonCellType.Text = "Details";
				            sprLTCGLand_Sheet1.Cells[13, index].CellType = buttonCellType;
				            sprLTCGLand_Sheet1.Cells[13, index].Value = 0;
				        }
				        else
				        {
				            buttonCellType.Text = Conversions.ToString(num2);
				            sprLTCGLand_Sheet1.Cells[13, index].CellType = buttonCellType;
				            sprLTCGLand_Sheet1.Cells[13, index].Value = num2;
				        }
				    }
				    dtLTCG_LandDed.Clear();
				    int loopTo8 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo8; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow5 = dtLTCG_LandDed.NewRow();
				        dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow5["AY"] = TPITRMod1.strAY;
				        dataRow5["Description"] = ITRDetailsTag;
				        dataRow5["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow5["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow5["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
				        dataRow5["ITRType"] = "ITR-5";
				        dtLTCG_LandDed.Rows.Add(dataRow5);
				    }
				    sprLTCGLand_Change(null, null);
				    break;
                // Only the first grid row is used here. Row 1, column 4 of the LTCG sheet gets the
                // larger of its two values.
                case "LTCG_2a":
				    // IIf evaluates both branches before choosing. For example, 500 and 300 give
				    // 500, and when the values are equal the second one is taken, which is the
				    // same number.
				    sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
				    dtLTCG_2a.Clear();
				    int loopTo9 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo9; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow6 = dtLTCG_2a.NewRow();
				        dataRow6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow6["AY"] = TPITRMod1.strAY;
				        dataRow6["Description"] = ITRDetailsTag;
				        // The column values are read from row 0 on every pass, and the same two
				        // numbers are also kept in the fields dblLTCGFMV11UAE2 and
				        // dblLTCGFMV11UAE3.
				        dataRow6["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
				        dblLTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
				        dataRow6["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
				        dblLTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
				        dataRow6["ITRType"] = "ITR-5";
				        dtLTCG_2a.Rows.Add(dataRow6);
				    }
				    sprLTCG_Change(null, null);
				    break;
                // Same logic as the LTCG case, applied to the STCG sheet and to the fields
                // dblSTCGFMV11UAE2 and dblSTCGFMV11UAE3.
                case "STCG_2a":
				    sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
				    dtSTCG_2a.Clear();
				    int loopTo10 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo10; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow7 = dtSTCG_2a.NewRow();
				        dataRow7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow7["AY"] = TPITRMod1.strAY;
				        dataRow7["Description"] = ITRDetailsTag;
				        dataRow7["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
				        dblSTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
				        dataRow7["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
				        dblSTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
				        dataRow7["ITRType"] = "ITR-5";
				        dtSTCG_2a.Rows.Add(dataRow7);
				    }
				    sprSTCG_Change(null, null);
				    break;
                // The box total is shown as a button cell at row 53, column 4 of the STCG sheet
                // instead of a plain value.
                case "STCG_DeemedCG":
				    FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType2 = new FarPoint.Win.Spread.CellType.ButtonCellType();
				    // A zero or non-numeric total puts back the "Details" caption with value 0.
				    // Otherwise the caption and the value both take the parsed total.
				    if (Conversion.Val(txtITRDetails.Text) == 0.0)
				    {
				        buttonCellType2.Text = "Details";
				        sprSTCG_Sheet1.Cells[53, 4].CellType = buttonCellType2;
				        sprSTCG_Sheet1.Cells[53, 4].Value = 0;
				    }
				    else
				    {
				        buttonCellType2.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
				        sprSTCG_Sheet1.Cells[53, 4].CellType = buttonCellType2;
				        sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtITRDetails.Text);
				    }
				    // Three text columns are followed by two amounts parsed from display text.
				    dtSTCG_DeemedCG.Clear();
				    int loopTo11 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo11; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow8 = dtSTCG_DeemedCG.NewRow();
				        dataRow8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow8["AY"] = TPITRMod1.strAY;
				        dataRow8["Description"] = ITRDetailsTag;
				        dataRow8["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow8["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow8["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				        dataRow8["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
				        dataRow8["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
				        dataRow8["ITRType"] = "ITR-5";
				        dtSTCG_DeemedCG.Rows.Add(dataRow8);
				    }
				    break;
                // Same button-cell pattern as the deemed-gain case, at row 50, column 4, with a
                // two-column table of description and amount.
                case "STCG_6FDed":
				    FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType3 = new FarPoint.Win.Spread.CellType.ButtonCellType();
				    if (Conversion.Val(txtITRDetails.Text) == 0.0)
				    {
				        buttonCellType3.Text = "Details";
				        sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType3;
				        sprSTCG_Sheet1.Cells[50, 4].Value = 0;
				    }
				    else
				    {
				        buttonCellType3.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
				        sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType3;
				        sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
				    }
				    dtSTCG_6FDed.Clear();
				    int loopTo12 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo12; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow9 = dtSTCG_6FDed.NewRow();
				        dataRow9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow9["AY"] = TPITRMod1.strAY;
				        dataRow9["Description"] = ITRDetailsTag;
				        dataRow9["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow9["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow9["ITRType"] = "ITR-5";
				        dtSTCG_6FDed.Rows.Add(dataRow9);
				    }
				    break;
                // Mirrors the LTCG land case: nine text columns go to the STCG land table, and no
                // sheet cell is set.
                case "STCG_Land":
				    dtSTCG_Land.Clear();
				    int loopTo13 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo13; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow10 = dtSTCG_Land.NewRow();
				        dataRow10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow10["AY"] = TPITRMod1.strAY;
				        dataRow10["Description"] = ITRDetailsTag;
				        dataRow10["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow10["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow10["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				        dataRow10["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				        dataRow10["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				        dataRow10["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				        dataRow10["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				        dataRow10["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				        dataRow10["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				        dataRow10["ITRType"] = "ITR-5";
				        dtSTCG_Land.Rows.Add(dataRow10);
				    }
				    break;
                // Per-column deduction totals for the STCG land sheet, written to row 12 as button
                // cells.
                case "STCG_LandDed":
				    int loopTo14 = sprSTCGLand_Sheet1.ColumnCount - 1;
				    for (int index = 4; index <= loopTo14; index++)
				    {
				        FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType4 = new FarPoint.Win.Spread.CellType.ButtonCellType();
				        double num3 = 0.0;
				        int loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				        for (int j = 0; j <= loopTo15; j++)
				        {
				            // Unlike the LTCG land case, column 0 is first parsed with Val and
				            // compared as a double. Text "2" therefore matches sheet column 5, and
				            // blank text becomes 0, which matches no column from 4 onward.
				            if (Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value) == (double)(index - 3))
				            {
				                num3 += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
				            }
				        }
				        if (num3 == 0.0)
				        {
				            buttonCellType4.Text = "Details";
				            sprSTCGLand_Sheet1.Cells[12, index].CellType = buttonCellType4;
				            sprSTCGLand_Sheet1.Cells[12, index].Value = 0;
				        }
				        else
				        {
				            buttonCellType4.Text = Conversions.ToString(num3);
				            sprSTCGLand_Sheet1.Cells[12, index].CellType = buttonCellType4;
				            sprSTCGLand_Sheet1.Cells[12, index].Value = num3;
				        }
				    }
				    dtSTCG_LandDed.Clear();
				    int loopTo16 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo16; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow11 = dtSTCG_LandDed.NewRow();
				        dataRow11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow11["AY"] = TPITRMod1.strAY;
				        dataRow11["Description"] = ITRDetailsTag;
				        // Col1 keeps the numeric entry number, so saved rows can be matched back
				        // to sheet columns by number.
				        dataRow11["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
				        dataRow11["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow11["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
				        dataRow11["ITRType"] = "ITR-5";
				        dtSTCG_LandDed.Rows.Add(dataRow11);
				    }
				    sprSTCGLand_Change(null, null);
				    break;
                // Trading account cases put the box total into column 6 of the trading sheet, here
                // row 4, and save description and amount pairs.
                case "PL_TR_OOR":
				    sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_TR_OOR.Clear();
				    int loopTo17 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo17; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow12 = dtPL_TR_OOR.NewRow();
				        dataRow12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow12["AY"] = TPITRMod1.strAY;
				        dataRow12["Description"] = ITRDetailsTag;
				        dataRow12["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow12["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow12["ITRType"] = "ITR-5";
				        dtPL_TR_OOR.Rows.Add(dataRow12);
				    }
				    sprTrading_Change(null, null);
				    break;
                // Same as the case above, with the total going to row 25 of the trading sheet.
                case "PL_TR_ODE":
				    sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_TR_ODE.Clear();
				    int loopTo18 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo18; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow13 = dtPL_TR_ODE.NewRow();
				        dataRow13["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow13["AY"] = TPITRMod1.strAY;
				        dataRow13["Description"] = ITRDetailsTag;
				        dataRow13["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow13["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow13["ITRType"] = "ITR-5";
				        dtPL_TR_ODE.Rows.Add(dataRow13);
				    }
				    sprTrading_Change(null, null);
				    break;
                // Profit and loss cases write the total into column 6 of the P&L sheet, here row
                // 12, then recalculate that sheet.
                case "PL_AOI":
				    sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_AOI.Clear();
				    int loopTo19 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo19; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow14 = dtPL_AOI.NewRow();
				        dataRow14["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow14["AY"] = TPITRMod1.strAY;
				        dataRow14["Description"] = ITRDetailsTag;
				        dataRow14["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow14["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow14["ITRType"] = "ITR-5";
				        dtPL_AOI.Rows.Add(dataRow14);
				    }
				    sprPLAccount_Change(null, null);
				    break;
                // Same description and amount pattern, with the total going to row 83.
                case "PL_OthEx":
				    sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_OthEx.Clear();
				    int loopTo20 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo20; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow15 = dtPL_OthEx.NewRow();
				        dataRow15["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow15["AY"] = TPITRMod1.strAY;
				        dataRow15["Description"] = ITRDetailsTag;
				        dataRow15["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow15["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow15["ITRType"] = "ITR-5";
				        dtPL_OthEx.Rows.Add(dataRow15);
				    }
				    sprPLAccount_Change(null, null);
				    break;
                // Same description and amount pattern, with the total going to row 84.
                case "PL_BadD":
				    sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_BadD.Clear();
				    int loopTo21 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo21; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow16 = dtPL_BadD.NewRow();
				        dataRow16["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow16["AY"] = TPITRMod1.strAY;
				        dataRow16["Description"] = ITRDetailsTag;
				        dataRow16["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow16["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow16["ITRType"] = "ITR-5";
				        dtPL_BadD.Rows.Add(dataRow16);
				    }
				    sprPLAccount_Change(null, null);
				    break;
                // The total goes to row 85. The table keeps nine text columns and a tenth numeric
                // amount parsed with Val.
                case "PL_OthBadD":
				    sprPLAccount_Sheet1.Cells[85, 6].Value = Conversion.Val(txtITRDetails.Text);
				    dtPL_OthBadD.Clear();
				    int loopTo22 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo22; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow17 = dtPL_OthBadD.NewRow();
				        dataRow17["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow17["AY"] = TPITRMod1.strAY;
				        dataRow17["Description"] = ITRDetailsTag;
				        dataRow17["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow17["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow17["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				        dataRow17["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				        dataRow17["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				        dataRow17["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				        dataRow17["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				        dataRow17["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				        dataRow17["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				        dataRow17["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
				        dataRow17["ITRType"] = "ITR-5";
				        dtPL_OthBadD.Rows.Add(dataRow17);
				    }
				    sprPLAccount_Change(null, null);
				    break;
                case "PL_44AE":
				    // The cell gets the box total less txtSalRemrtnToPartnerFirm. For example,
				    // 120000 minus 20000 stores 100000, and an empty second box counts as 0.
				    sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(txtITRDetails.Text) - Conversion.Val(txtSalRemrtnToPartnerFirm.Text);
				    dtPL_44AE.Clear();
				    int loopTo23 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo23; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow18 = dtPL_44AE.NewRow();
				        dataRow18["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow18["AY"] = TPITRMod1.strAY;
				        dataRow18["Description"] = ITRDetailsTag;
				        dataRow18["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow18["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				        dataRow18["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				        // Only Col4 is numeric here; the other four columns keep display text.
				        dataRow18["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
				        dataRow18["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				        dataRow18["ITRType"] = "ITR-5";
				        dtPL_44AE.Rows.Add(dataRow18);
				    }
				    sprPLAccount_Change(null, null);
				    break;
                // Business schedule cases write the total into column 5 of sprSchBP, here row 32.
                case "BP_Exempt":
				    sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(txtITRDetails.Text);
				    dtBP_Exempt.Clear();
				    int loopTo24 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo24; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow19 = dtBP_Exempt.NewRow();
				        dataRow19["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow19["AY"] = TPITRMod1.strAY;
				        dataRow19["Description"] = ITRDetailsTag;
				        dataRow19["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow19["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow19["ITRType"] = "ITR-5";
				        dtBP_Exempt.Rows.Add(dataRow19);
				    }
				    sprSchBP_Change(null, null);
				    break;
                case "BP_IncCredited":
				    // Column 0 of the detail grid is unlocked for this tag, and it stays unlocked
				    // after the handler returns.
				    sprITRDetails_Sheet1.Columns[0].Locked = false;
				    // The total goes to row 6, column 5 of sprSchBP, and that sheet is
				    // recalculated once the table has been rebuilt.
				    sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
				    dtBP_IncCredited.Clear();
				    int loopTo25 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
				    for (i = 0; i <= loopTo25; i = checked(i + 1))
				    {
				        System.Data.DataRow dataRow20 = dtBP_IncCredited.NewRow();
				        dataRow20["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				        dataRow20["AY"] = TPITRMod1.strAY;
				        dataRow20["Description"] = ITRDetailsTag;
				        dataRow20["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				        dataRow20["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				        dataRow20["ITRType"] = "ITR-5";
				        dtBP_IncCredited.Rows.Add(dataRow20);
				    }
				    sprSchBP_Change(null, null);
				    break;
			}
		}
	}
}

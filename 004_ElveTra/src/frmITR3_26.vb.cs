/*
 * Handles grid events and calculations for part of this income-tax return form, and saves
 * profit-and-loss detail rows. When a cell in the 115AD grid is edited, Cal_Capital115AD
 * recomputes that row, and sprCG115AD_Change totals columns 6 to 14 of all filled rows into text
 * boxes. It then pushes the rounded balance into row 40, column 4 of the LTCG sheet and cascades
 * into sprLTCG_Change unless the form is still loading. Mouse-down handlers record the clicked
 * grid in the shared TPITRMod1.activeSpread, and Enter/Leave pairs call MaximiseSpread and
 * MinimisedSprad. SavePL_BS_DetailsinFin replaces one assessee-year's FinAmountDetails rows with
 * rows built from the dtPL_* tables.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Each total is cleared first because the loop below adds onto whatever text is
            // already in the box; Conversion.Val("") is 0, so the first row starts each sum from
            // zero.
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            {
                {
                    var withBlock1 = sprCG115AD_Sheet1;
                    // Only rows 0 to NonEmptyRowCount-1 are summed; with no filled rows the upper
                    // bound is -1, the loop is skipped and every total ends as "0" after the
                    // rounding below. The checked cast to short throws OverflowException if the
                    // sheet ever reports more than 32768 non-empty rows.
                    for (short R = 0, U = checked((short)(withBlock1.NonEmptyRowCount - 1)); R <= U; R++)
                    {
                        // Column-to-box mapping: 6 sale value, 7 cost without indexation, 8
                        // acquisition cost, 9 LTCG before lower, 10 txtFMV, 11
                        // txtFairMktValueCapAst, 12 transfer expenses, 13 deductions, 14 balance.
                        // Val reads only the leading number of a cell, so a blank or non-numeric
                        // cell adds 0.
                        txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(withBlock1.Cells[R, 6].Value));
                        txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(withBlock1.Cells[R, 7].Value));
                        txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(withBlock1.Cells[R, 8].Value));
                        txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(withBlock1.Cells[R, 9].Value));
                        txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(withBlock1.Cells[R, 10].Value));
                        txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(withBlock1.Cells[R, 11].Value));
                        txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(withBlock1.Cells[R, 12].Value));
                        txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(withBlock1.Cells[R, 13].Value));
                        txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(withBlock1.Cells[R, 14].Value));
                    }
                }
            }

            // Totals are rounded only after all rows are added, so fractional parts from several
            // rows can combine before rounding. Math.Round on a double with no mode rounds halves
            // to even, so 2.5 becomes 2 here, unlike the away-from-zero rounding in the row
            // calculations.
            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text)));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text)));

            // Row 40, column 4 of the LTCG sheet receives the 115AD balance; it is re-read from
            // the already rounded text box, so it equals the displayed total.
            sprLTCG_Sheet1.Cells[40, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));

            // While blnLoadFormITR is set, the LTCG sheet is not recalculated, so loading saved
            // data does not trigger the whole chain of dependent totals; once loading ends, each
            // change cascades through sprLTCG_Change.
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);

            }




        }

        /// <summary>
        /// Recomputes derived columns of one 115AD row in a fixed order, each step reading a value
        /// written by an earlier one: 6, then 11, 9, 7, 13 and 14. Example: col4=100, col5=50 on a
        /// "BE" row gives col6=5000; col10=40 gives col11=4000; col9=min(4000,5000)=4000; with
        /// col8=4500, col7=max(4000,4500)=4500; with col12=200, col13=4700; col14=5000-4700=300.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            {
                var withBlock = sprCG115AD_Sheet1;
                // Only rows whose first column is exactly "BE" (case-sensitive text compare) get
                // column 6 computed as column 4 times column 5. For any other row, column 6 keeps
                // what the user typed and is only rounded.
                if (Operators.ConditionalCompareObjectEqual(withBlock.Cells[intRow, 0].Value, "BE", false))
                {
                    // Convert.ToDecimal turns a null cell into 0, but a non-numeric text cell
                    // throws FormatException; the rest of the method uses Val, which never throws.
                    decimal DecVal1 = Convert.ToDecimal(withBlock.Cells[intRow, 4].Value);
                    decimal DecVal2 = Convert.ToDecimal(withBlock.Cells[intRow, 5].Value);
                    withBlock.Cells[intRow, 6].Value = Math.Round(DecVal1 * DecVal2, 0, MidpointRounding.AwayFromZero);
                }
                else
                {
                    // The late-bound Math.Round picks its overload from the runtime type of the
                    // cell value. Midpoint values round away from zero, so 2.5 becomes 3.
                    withBlock.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { withBlock.Cells[intRow, 6].Value, 0, MidpointRounding.AwayFromZero }, null, null, null));
                }

                withBlock.Cells[intRow, 11].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 4].Value) * Conversion.Val(withBlock.Cells[intRow, 10].Value), 0, MidpointRounding.AwayFromZero);

                // Column 9 takes the smaller of column 11 and column 6; when they are equal, the
                // comparison is false and column 11 is used, which gives the same number.
                withBlock.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 11].Value) > Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 11].Value)), 0, MidpointRounding.AwayFromZero }, null, null, null));

                // Column 7 takes the larger of column 9 and column 8, so it is never below column
                // 8.
                withBlock.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 9].Value) < Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 9].Value)), 0, MidpointRounding.AwayFromZero }, null, null, null));

                withBlock.Cells[intRow, 13].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 7].Value) + Conversion.Val(withBlock.Cells[intRow, 12].Value), 0, MidpointRounding.AwayFromZero);

                // Column 14 is column 6 minus column 13 and can be negative when the costs and
                // expenses exceed column 6.
                withBlock.Cells[intRow, 14].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 6].Value) - Conversion.Val(withBlock.Cells[intRow, 13].Value), 0, MidpointRounding.AwayFromZero);

            }
        }

        /// <summary>
        /// Applies the same column formulas and order as Cal_Capital115AD, but to the rows of the
        /// 112A sheet; see the worked example there.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            {
                var withBlock = sprCG112A_Sheet1;
                if (Operators.ConditionalCompareObjectEqual(withBlock.Cells[intRow, 0].Value, "BE", false))
                {
                    decimal DecVal1 = Convert.ToDecimal(withBlock.Cells[intRow, 4].Value);
                    decimal DecVal2 = Convert.ToDecimal(withBlock.Cells[intRow, 5].Value);
                    withBlock.Cells[intRow, 6].Value = Math.Round(DecVal1 * DecVal2, 0, MidpointRounding.AwayFromZero);
                }
                else
                {
                    withBlock.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { withBlock.Cells[intRow, 6].Value, 0, MidpointRounding.AwayFromZero }, null, null, null));
                }

                withBlock.Cells[intRow, 11].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 4].Value) * Conversion.Val(withBlock.Cells[intRow, 10].Value), 0, MidpointRounding.AwayFromZero);

                withBlock.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 11].Value) > Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 11].Value)), 0, MidpointRounding.AwayFromZero }, null, null, null));

                withBlock.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 9].Value) < Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 9].Value)), 0, MidpointRounding.AwayFromZero }, null, null, null));

                withBlock.Cells[intRow, 13].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 7].Value) + Conversion.Val(withBlock.Cells[intRow, 12].Value), 0, MidpointRounding.AwayFromZero);

                withBlock.Cells[intRow, 14].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 6].Value) - Conversion.Val(withBlock.Cells[intRow, 13].Value), 0, MidpointRounding.AwayFromZero);

            }
        }

        /// <summary>
        /// Recalculates the edited row on each editor change, so its derived columns stay current
        /// while the user types. The checked cast throws if the row index exceeds the short range.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(checked((short)e.Row));
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is true when focus moves forward past the sheet's last cell, so one new
            // empty row is added for the next entry.
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprCG115AD_Sheet1;
                    withBlock.RowCount += 1;
                }
            }
        }

        /// <summary>
        /// Enter and Leave are paired so the grid is enlarged while it has focus and shrunk again
        /// when focus leaves.
        /// </summary>
        private void sprDirector_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprDirector);
        }

        private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
        {
            // activeSpread is shared module state; each grid's mouse-down handler overwrites it,
            // so it always refers to the grid clicked last.
            TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
        }

        private void sprDirector_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDirector;
        }

        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // This grid grows by columns rather than rows: moving forward past the end adds one
            // column, and the sheet is then passed to TPITRMod1.SprLandWidth.
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprLTCGLand_Sheet1;
                    withBlock.ColumnCount += 1;
                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                }
            }
        }

        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Same column-growth handling as the LTCG land grid, applied to the STCG land sheet.
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprSTCGLand_Sheet1;
                    withBlock.ColumnCount += 1;
                    TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                }
            }
        }

        private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54;
        }

        private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54B;
        }

        private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54D;
        }

        private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54EC;
        }

        private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54F;
        }

        private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54G;
        }

        private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54GA;
        }

        private void sprCGDeduction115F_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }

        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprEmtDTAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEmtDTAA);
        }

        private void sprEmtDTAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEmtDTAA);
        }

        private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Column 7 receives the smaller of columns 5 and 6, compared numerically with Val but
            // copied as the original cell object. When they are equal, column 6 is copied. IIf
            // evaluates both branches before choosing.
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
        }

        private void sprIncChargebleIT3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprIncChargebleIT3);
        }

        private void sprIncChargebleIT3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprIncChargebleIT3);
        }

        /// <summary>
        /// Rewrites all FinAmountDetails rows for the given assessee and TPITRMod1.strFY, so a
        /// second save replaces rows rather than adding duplicates. The delete must run before the
        /// select, which then returns the table's columns with no rows for this key; new rows are
        /// appended to that table and sent back through Connect.UpdateDataSet using the same select
        /// text.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Backslashes and single quotes in the year are doubled only for the SQL text; a null
            // year becomes an empty string.
            string strSafeFY = (TPITRMod1.strFY ?? "").Replace("\\", "\\\\").Replace("'", "''");
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " And FY='" + strSafeFY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strSafeFY + "'";

            DataTable odt = Connect.GetTable(TPITRMod1.strsql);
            DataRow odr;

            //'For  AOI
            var loopTo = dtPL_AOI.Rows.Count - 1;
            // Each loop maps one source table the same way: Header comes from GetHeaderText on the
            // source Description, Discription from Col1 and Amount from Col2, while BusinessName
            // is blank and AccountType is "PL". An empty source table adds no rows.
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                // The row stores the unescaped year, because DataRow values are not built into SQL
                // text.
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Others expenses
            var loopTo2 = dtPL_OthEx.Rows.Count - 1;
            // Other-expense rows use the same mapping as the AOI rows above.
            for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Bad debts
            var loopTo4 = dtPL_BadD.Rows.Count - 1;
            // Bad-debt rows use the same mapping as the AOI rows above.
            for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Other bad debts
            var loopTo6 = dtPL_OthBadD.Rows.Count - 1;
            for (int i = 0, loopTo7 = loopTo6; i <= loopTo7; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["AY"] = TPITRMod1.strFY;
                odr["Description"] = "PLBaddbts";
                odr["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                odr["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                odr["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                odr["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                odr["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                odr["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                odr["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                odr["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                odr["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                odr["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                odr["ITRType"] = "";
                odt.Rows.Add(odr);
            }
            //'Total other reciepts
            var loopTo8 = dtPL_TR_OOR.Rows.Count - 1;
            // Other-receipt rows use the same mapping as the AOI rows above.
            for (int i = 0, loopTo9 = loopTo8; i <= loopTo9; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Total other expenses
            var loopTo10 = dtPL_TR_ODE.Rows.Count - 1;
            // Other-expense totals rows use the same mapping as the AOI rows above.
            for (int i = 0, loopTo11 = loopTo10; i <= loopTo11; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            // TPITRMod1.strsql still holds the select statement here, and it is passed with the
            // filled table so the new rows are saved against the same query.
            Connect.UpdateDataSet(TPITRMod1.strsql, odt);

        }
    }
}

/*
 * Copies financial amount lines from the database into per-tag in-memory tables, and spreads one
 * brought-forward loss amount across a row of a set-off grid. FillBSPLDetails builds a query in
 * the shared TPITRMod1.strsql, runs it through Connect.GetTable, and appends each result row to
 * the DataTable chosen by the tag, so that table must already exist with the expected columns.
 * FillCGQuartlyBreakUp reads one cell of sprSetoffBfLosses_Sheet1 and rewrites columns 5 down to 1
 * of one row of sprSetOffCY_Sheet1. Both read the assessee number and years from TPITRMod1, so
 * those must be set before either is called.
 */
using System;
using System.Windows.Forms;
using BriteRex;
using Microsoft.VisualBasic;
using ElveTra.My;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Appends the amount lines for one header to the table selected by strTag. Rows already in
        /// that table are kept, so a second call with the same arguments adds the same lines again.
        /// strAccountType matters only as empty versus non-empty: any non-empty value switches to
        /// the IASPL query, and strComName is then not used.
        /// </summary>
        private void FillBSPLDetails(string strBSPLDetails, string strComName, string strTag, string strAccountType = "")
        {
            // CompareString with false compares case-sensitively, and the Visual Basic runtime
            // treats null as equal to an empty string, so a null strAccountType also takes this
            // branch.
            if (Operators.CompareString(strAccountType, "", false) == 0)
            {
                // Takes every line for the assessee, year and header except IASPL ones, limited to
                // business names listed in the table named by strComName for the same assessee and
                // year. Single quotes in the header are doubled so a header such as Owner's Fund
                // stays inside the SQL literal.
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType<>'IASPL' and Businessname in (select BusinessName from " + strComName + " where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
            }
            else
            {
                // Only IASPL lines are taken here, with no business-name filter.
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType='IASPL'";
            }

            // The query text stays in the shared TPITRMod1.strsql after this call.
            var dt = Connect.GetTable(TPITRMod1.strsql);

            // At most one branch runs per tag. A tag matching none of the thirteen names below
            // leaves every table unchanged, although the query has already run.
            if (Operators.CompareString(strTag, "BS_OthReserve", false) == 0)
            {
                // An empty result gives a loop bound of -1, so the body does not run. Every branch
                // below fills the same six columns and differs only in its target table.
                for (int i = 0, loopTo = dt.Rows.Count - 1; i <= loopTo; i++)
                {
                    var dtrow = dtBS_OthReserve.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    // Description holds the tag itself; the line's own text goes into Col1.
                    dtrow["Description"] = strTag;
                    // The source column is spelled Discription, and the name must match the
                    // FinAmountDetails column exactly or the indexer throws.
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    // Val reads the leading number of the text, so "1500.50" gives 1500.5, while
                    // an empty or non-numeric amount gives 0 instead of an error.
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    // The row stores AY, while the query filtered on FY; both values come from
                    // TPITRMod1.
                    dtrow["ITRType"] = "ITR-6";

                    dtBS_OthReserve.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PL_TR_OOR", false) == 0)
            {
                for (int i = 0, loopTo1 = dt.Rows.Count - 1; i <= loopTo1; i++)
                {
                    var dtrow = dtPL_TR_OOR.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPL_TR_OOR.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PL_TR_ODE", false) == 0)
            {
                for (int i = 0, loopTo2 = dt.Rows.Count - 1; i <= loopTo2; i++)
                {
                    var dtrow = dtPL_TR_ODE.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPL_TR_ODE.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PL_AOI", false) == 0)
            {
                for (int i = 0, loopTo3 = dt.Rows.Count - 1; i <= loopTo3; i++)
                {
                    var dtrow = dtPL_AOI.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPL_AOI.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PL_OthEx", false) == 0)
            {
                for (int i = 0, loopTo4 = dt.Rows.Count - 1; i <= loopTo4; i++)
                {
                    var dtrow = dtPL_OthEx.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPL_OthEx.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PL_BadD", false) == 0)
            {
                for (int i = 0, loopTo5 = dt.Rows.Count - 1; i <= loopTo5; i++)
                {
                    var dtrow = dtPL_BadD.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPL_BadD.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_TR_OOR", false) == 0)
            {
                for (int i = 0, loopTo6 = dt.Rows.Count - 1; i <= loopTo6; i++)
                {
                    var dtrow = dtPLIAS_TR_OOR.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_TR_OOR.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_TR_ODE", false) == 0)
            {
                for (int i = 0, loopTo7 = dt.Rows.Count - 1; i <= loopTo7; i++)
                {
                    var dtrow = dtPLIAS_TR_ODE.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_TR_ODE.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_AOI", false) == 0)
            {
                for (int i = 0, loopTo8 = dt.Rows.Count - 1; i <= loopTo8; i++)
                {
                    var dtrow = dtPLIAS_AOI.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_AOI.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_OthEx", false) == 0)
            {
                for (int i = 0, loopTo9 = dt.Rows.Count - 1; i <= loopTo9; i++)
                {
                    var dtrow = dtPLIAS_OthEx.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_OthEx.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_BadD", false) == 0)
            {
                for (int i = 0, loopTo10 = dt.Rows.Count - 1; i <= loopTo10; i++)
                {
                    var dtrow = dtPLIAS_BadD.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_BadD.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_ItemsNotRecls", false) == 0)
            {
                for (int i = 0, loopTo11 = dt.Rows.Count - 1; i <= loopTo11; i++)
                {
                    var dtrow = dtPLIAS_ItemsNotRecls.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_ItemsNotRecls.Rows.Add(dtrow);
                }
            }
            else if (Operators.CompareString(strTag, "PLIAS_ItemsRecls", false) == 0)
            {
                for (int i = 0, loopTo12 = dt.Rows.Count - 1; i <= loopTo12; i++)
                {
                    var dtrow = dtPLIAS_ItemsRecls.NewRow();

                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrow["AY"] = TPITRMod1.strAY;
                    dtrow["Description"] = strTag;
                    dtrow["Col1"] = dt.Rows[i]["Discription"].ToString();
                    dtrow["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                    dtrow["ITRType"] = "ITR-6";

                    dtPLIAS_ItemsRecls.Rows.Add(dtrow);
                }
            }
        }

        /// <summary>
        /// Spreads the amount in column 5 of row intBFLARow of the brought-forward sheet over
        /// columns 5, 4, 3, 2 and 1 of row intCGRow of the current-year sheet, in that order. A
        /// column keeps its value while the remaining amount is greater than it. The first column
        /// that is not exceeded is set to the remainder, and every column after it becomes 0.
        /// Column 1 takes whatever is still left, so for non-negative cells the row then adds up to
        /// the starting amount.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            // Example: an amount of 100 with columns 5 to 1 holding 30, 50, 40, 10, 5 becomes 30,
            // 50, 20, 0, 0. An amount of 200 with the same cells becomes 30, 50, 40, 10, 70.
            double Short_term_15_carry_losses = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value);

            // The test is strictly greater-than. An amount equal to the cell takes the else
            // branch, which writes the same value back and ends the spreading.
            if (Short_term_15_carry_losses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value))
            {
                Short_term_15_carry_losses -= Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value);
            }
            else
            {
                // Column 5 is cut down to the amount, and nothing is left for the other columns.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = Short_term_15_carry_losses;
                Short_term_15_carry_losses = 0d;
            }

            // The remainder after column 5 is tested against column 4 in the same way.
            if (Short_term_15_carry_losses > 0d)
            {
                if (Short_term_15_carry_losses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value))
                {
                    Short_term_15_carry_losses -= Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = Short_term_15_carry_losses;
                    Short_term_15_carry_losses = 0d;
                }
            }
            else
            {
                // Reached when column 5 used up the whole amount. Columns 1 to 4 are cleared here,
                // and the later else branches clear the same cells again.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
            }

            // Column 3 is tested against what remains after columns 5 and 4.
            if (Short_term_15_carry_losses > 0d)
            {
                if (Short_term_15_carry_losses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value))
                {
                    Short_term_15_carry_losses -= Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = Short_term_15_carry_losses;
                    Short_term_15_carry_losses = 0d;
                }
            }
            else
            {
                // Reached when the amount ran out at column 4 or earlier, so the lower columns are
                // cleared.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }

            // Column 2 is tested against what remains after columns 5, 4 and 3.
            if (Short_term_15_carry_losses > 0d)
            {
                if (Short_term_15_carry_losses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value))
                {
                    Short_term_15_carry_losses -= Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = Short_term_15_carry_losses;
                    Short_term_15_carry_losses = 0d;
                }
            }
            else
            {
                // Reached when the amount ran out at column 3 or earlier.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }

            // Column 1 gets no comparison. Whatever is left after columns 5 to 2 is written here,
            // even when it is larger than the cell's previous value, as with the 70 in the example
            // above.
            if (Short_term_15_carry_losses > 0d)
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = Short_term_15_carry_losses;
                Short_term_15_carry_losses = 0d;
            }
            else
            {
                // Reached when the amount was used up in an earlier column, so column 1 ends at 0.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }
        }
    }
}

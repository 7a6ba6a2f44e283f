/*
 * Copies ITR-6 balance sheet and profit-and-loss detail lines from the FinAmountDetails table into
 * per-schedule DataTables, and spreads a brought-forward loss figure across one capital gains row
 * of the current-year set-off grid. FillBSPLDetails runs one query, chosen by account type, then
 * appends the rows it gets to whichever shared DataTable matches the tag. The target tables and
 * the strsql, intAssesseeNo, strFY and strAY values belong to the surrounding form or TPITRMod1,
 * so they must be set before either call. FillCGQuartlyBreakUp works only on the two FarPoint
 * sheets: it reads one cell of the losses sheet and rewrites columns 1 to 5 of one row of the
 * current-year sheet.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    using static ElveTra.TPITRMod1;

    public partial class frmITR6U_24 : Form
    {

        /// <summary>
        /// Loads the FinAmountDetails rows for the current assessee and year whose Header equals
        /// strBSPLDetails, and appends one row per result to the DataTable chosen by strTag. Rows
        /// are only appended, never cleared, so calling twice with the same tag adds the lines
        /// twice. strComName names the table listing the businesses to include and is used only
        /// when strAccountType is empty.
        /// </summary>
        private void FillBSPLDetails(string strBSPLDetails, string strComName, string strTag, string strAccountType = "")
        {
            // CompareString with binary comparison returns 0 on an exact match, so this branch
            // handles an empty account type. Under Visual Basic string comparison rules, a null
            // also compares equal to the empty string and takes this branch.
            if (Operators.CompareString(strAccountType, "", false) == 0)
            {
                // FY and Header have their single quotes doubled before they are placed between
                // quotes. The subquery keeps only business names listed in strComName for the same
                // assessee and year, and IASPL rows are excluded.
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" + intAssesseeNo.ToString() + "' AND FY='" + strFY.ToString().Replace("'", "''") + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType<>'IASPL' and Businessname in (select BusinessName from " + strComName + " where AssesseeNo=" + intAssesseeNo.ToString() + " and FY='" + strFY.ToString().Replace("'", "''") + "')";
            }
            else
            {
                // Any non-empty strAccountType selects IASPL rows only. Its actual value is not
                // otherwise read, and no business-name filter is applied in this branch.
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" + intAssesseeNo.ToString() + "' AND FY='" + strFY.ToString().Replace("'", "''") + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType='IASPL'";
            }

            // strsql is not a local, so this call overwrites whatever it held before. When the
            // query returns no rows, no case below adds anything.
            DataTable dt = Connect.GetTable(strsql);
            DataRow dr;
            // A null tag becomes the empty string, and so does any tag not listed here. Neither
            // matches a case, so the query runs but no table changes.
            switch (strTag ?? "")
            {
                // Every case has this same shape and differs only in the target table. Description
                // stores the tag itself, Col1 stores the line text, Col2 stores the amount, and
                // ITRType is fixed to ITR-6.
                case "BS_OthReserve":
                    {
                        int loopTo = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo; i++)
                        {
                            dr = dtBS_OthReserve.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            // The source column is spelled Discription, and the read must keep
                            // that spelling.
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            // Conversion.Val reads only the leading numeric part of the text. For
                            // example, "1500.50" gives 1500.5, "12abc" gives 12, and text that
                            // does not start with a number gives 0, so bad amounts become 0
                            // instead of failing.
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            // The new row is attached only by this Add, after all of its columns
                            // have been filled.
                            dtBS_OthReserve.Rows.Add(dr);
                        }

                        break;
                    }

                case "PL_TR_OOR":
                    {
                        int loopTo1 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo1; i++)
                        {
                            dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPL_TR_OOR.Rows.Add(dr);
                        }

                        break;
                    }

                case "PL_TR_ODE":
                    {
                        int loopTo2 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo2; i++)
                        {
                            dr = dtPL_TR_ODE.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPL_TR_ODE.Rows.Add(dr);
                        }

                        break;
                    }

                case "PL_AOI":
                    {
                        int loopTo3 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo3; i++)
                        {
                            dr = dtPL_AOI.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPL_AOI.Rows.Add(dr);
                        }

                        break;
                    }

                case "PL_OthEx":
                    {
                        int loopTo4 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo4; i++)
                        {
                            dr = dtPL_OthEx.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPL_OthEx.Rows.Add(dr);
                        }

                        break;
                    }

                case "PL_BadD":
                    {
                        int loopTo5 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo5; i++)
                        {
                            dr = dtPL_BadD.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPL_BadD.Rows.Add(dr);
                        }

                        break;
                    }

                // The PLIAS tags fill a separate set of tables that have the same columns as the
                // PL tags.
                case "PLIAS_TR_OOR":
                    {
                        int loopTo6 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo6; i++)
                        {
                            dr = dtPLIAS_TR_OOR.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(dr);
                        }

                        break;
                    }

                case "PLIAS_TR_ODE":
                    {
                        int loopTo7 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo7; i++)
                        {
                            dr = dtPLIAS_TR_ODE.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(dr);
                        }

                        break;
                    }

                case "PLIAS_AOI":
                    {
                        int loopTo8 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo8; i++)
                        {
                            dr = dtPLIAS_AOI.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_AOI.Rows.Add(dr);
                        }

                        break;
                    }

                case "PLIAS_OthEx":
                    {
                        int loopTo9 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo9; i++)
                        {
                            dr = dtPLIAS_OthEx.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_OthEx.Rows.Add(dr);
                        }

                        break;
                    }

                case "PLIAS_BadD":
                    {
                        int loopTo10 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo10; i++)
                        {
                            dr = dtPLIAS_BadD.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_BadD.Rows.Add(dr);
                        }

                        break;
                    }

                // The last two tags handle the items-not-reclassified and items-reclassified
                // tables, again with the same column layout.
                case "PLIAS_ItemsNotRecls":
                    {
                        int loopTo11 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo11; i++)
                        {
                            dr = dtPLIAS_ItemsNotRecls.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(dr);
                        }

                        break;
                    }

                case "PLIAS_ItemsRecls":
                    {
                        int loopTo12 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo12; i++)
                        {
                            dr = dtPLIAS_ItemsRecls.NewRow();
                            dr["AssesseeNo"] = intAssesseeNo;
                            dr["AY"] = strAY;
                            dr["Description"] = strTag;
                            dr["Col1"] = dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(dr);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Takes the brought-forward loss from column 5 of row intBFLARow in the losses sheet and
        /// walks columns 5, 4, 3, 2, 1 of row intCGRow in the current-year sheet. While loss
        /// remains, a column worth less than the remainder keeps its value and is subtracted from
        /// it. Otherwise the column is set to the remainder and the remainder becomes 0. Every
        /// column to the left of that point is then zeroed. Example: a loss of 100 against columns
        /// 10,20,30,40,50 leaves 0,0,10,40,50, which sums to 100.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            // This single cell is the whole loss figure that gets distributed. Nothing else in the
            // losses sheet is read.
            double varBFLosses = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
            // Step 1 handles column 5. In the example, 100 > 50 leaves 50 to carry over, and
            // column 5 keeps its 50.
            if (varBFLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                varBFLosses = varBFLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                // When the loss fits inside column 5, the column is cut down to the loss. A loss
                // of 0 against a column of 0 or more sets column 5 to 0, and the else branch below
                // then zeroes columns 1 to 4.
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = varBFLosses;
                varBFLosses = 0d;
            }

            if (varBFLosses > 0d)
            {
                // Step 2 applies the same test to column 4. In the example, 50 > 40 leaves 10 to
                // carry over.
                if (varBFLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    varBFLosses = varBFLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = varBFLosses;
                    varBFLosses = 0d;
                }
            }
            else
            {
                // Once the loss is used up at column 5, every column to its left is cleared, so
                // the row never holds more than the loss.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
            }

            if (varBFLosses > 0d)
            {
                // Step 3 handles column 3. In the example, 10 is not more than 30, so column 3
                // becomes 10 and the remainder becomes 0.
                if (varBFLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    varBFLosses = varBFLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = varBFLosses;
                    varBFLosses = 0d;
                }
            }
            else
            {
                // The loss ran out at column 4 or earlier. Columns 3 down to 1 are set to 0, which
                // keeps the zeroing consistent whichever column consumed the last of it.
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }

            if (varBFLosses > 0d)
            {
                // Step 4 handles column 2 with the same rule.
                if (varBFLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    varBFLosses = varBFLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = varBFLosses;
                    varBFLosses = 0d;
                }
            }
            else
            {
                // Reached whenever the loss is already used up, so columns 2 and 1 are cleared.
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }

            if (varBFLosses > 0d)
            {
                // Column 1 takes the whole remainder without comparing it to its old value. With a
                // loss of 200 against 10,20,30,40,50, the carry is 150, then 110, then 80, then
                // 60, so column 1 becomes 60 and the row again sums to the loss.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = varBFLosses;
                varBFLosses = 0d;
            }
            else
            {
                // Column 1 ends at 0 whenever an earlier column absorbed the last of the loss.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }


    }
}

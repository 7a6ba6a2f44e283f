/*
 * Copies amount lines from the FinAmountDetails table into DataTable fields of the form, and
 * spreads one grid amount across columns 1 to 5 of a row in another grid. FillBSPLDetails builds
 * one query from module state in TPITRMod1 (assessee number, FY and AY), then appends one row per
 * result to the DataTable field picked by a tag string. FillCGQuartlyBreakUp reads one cell of
 * sprSetoffBfLosses_Sheet1 and rewrites a row of sprSetOffCY_Sheet1, going from column 5 back to
 * column 1. Both methods rely on form fields and TPITRMod1 values being set before they are
 * called, and FillBSPLDetails only adds rows, never removes them.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Loads the FinAmountDetails rows for the current assessee, FY and header named by
        /// strBSPLDetails, then copies each one into the DataTable field chosen by strTag. An empty
        /// strAccountType picks non-IASPL rows limited to businesses listed in the table named by
        /// strComName. Any other value picks IASPL rows, and strComName is then not used. Rows are
        /// appended to whatever the target table already holds, so calling twice with the same
        /// arguments duplicates them.
        /// </summary>
        private void FillBSPLDetails(string strBSPLDetails, string strComName, string strTag, string strAccountType = "")
        {
            // Operators.CompareString with false does a case-sensitive, Visual Basic style
            // comparison. Only an empty account type takes this branch.
            if (Operators.CompareString(strAccountType, "", false) == 0)
            {
                // strComName is put into the SQL as a table name. The subquery keeps only amounts
                // whose Businessname appears in that table for the same assessee and FY.
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='" + strBSPLDetails.ToString() + "' and AccountType<>'IASPL' and Businessname in (select BusinessName from " + strComName + " where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
            }
            else
            {
                // The IASPL query has no business-name filter, so it returns every IASPL row for
                // the assessee, FY and header.
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='" + strBSPLDetails.ToString() + "' and AccountType='IASPL'";
            }
            // TPITRMod1.strsql is shared module state, and this call overwrites it. The result
            // table is read only by the loops below.
            DataTable dtDetails = Connect.GetTable(TPITRMod1.strsql);
            // A null tag becomes an empty string and matches no case. An unknown tag does the
            // same: the query still runs, but no rows are added anywhere.
            switch (strTag ?? "")
            {
                // Each case has the same shape and differs only in the target DataTable. A new tag
                // needs its own case and a matching DataTable field, and that table must have the
                // AssesseeNo, AY, Description, Col1, Col2 and ITRType columns.
                case "BS_OthReserve":
                    {
                        // With zero results loopTo is -1, the loop body never runs, and
                        // dtBS_OthReserve is left unchanged.
                        int loopTo = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo; i++)
                        {
                            {
                                DataRow withBlock = dtBS_OthReserve.NewRow();
                                withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                // The stored year is strAY, not the strFY used to filter the
                                // query, so the two module values must belong together when this
                                // runs.
                                withBlock["AY"] = TPITRMod1.strAY;
                                // Description holds the tag itself, so rows copied into a target
                                // table from different calls can still be told apart by tag.
                                withBlock["Description"] = strTag;
                                // The source column is spelled Discription, and the code must keep
                                // that spelling to match the FinAmountDetails column.
                                withBlock["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                // Conversion.Val reads the leading number of the text and returns
                                // 0 when there is none. An empty Amount therefore stores 0 and
                                // does not throw.
                                withBlock["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                // The return type is fixed at ITR-6 for every row this method
                                // writes, whatever the tag.
                                withBlock["ITRType"] = "ITR-6";
                                dtBS_OthReserve.Rows.Add(withBlock);
                            }
                        }
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        int loopTo1 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo1; i++)
                        {
                            {
                                DataRow withBlock1 = dtPL_TR_OOR.NewRow();
                                withBlock1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock1["AY"] = TPITRMod1.strAY;
                                withBlock1["Description"] = strTag;
                                withBlock1["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock1["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock1["ITRType"] = "ITR-6";
                                dtPL_TR_OOR.Rows.Add(withBlock1);
                            }
                        }
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        int loopTo2 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo2; i++)
                        {
                            {
                                DataRow withBlock2 = dtPL_TR_ODE.NewRow();
                                withBlock2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock2["AY"] = TPITRMod1.strAY;
                                withBlock2["Description"] = strTag;
                                withBlock2["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock2["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock2["ITRType"] = "ITR-6";
                                dtPL_TR_ODE.Rows.Add(withBlock2);
                            }
                        }
                        break;
                    }

                case "PL_AOI":
                    {
                        int loopTo3 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo3; i++)
                        {
                            {
                                DataRow withBlock3 = dtPL_AOI.NewRow();
                                withBlock3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock3["AY"] = TPITRMod1.strAY;
                                withBlock3["Description"] = strTag;
                                withBlock3["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock3["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock3["ITRType"] = "ITR-6";
                                dtPL_AOI.Rows.Add(withBlock3);
                            }
                        }
                        break;
                    }

                case "PL_OthEx":
                    {
                        int loopTo4 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo4; i++)
                        {
                            {
                                DataRow withBlock4 = dtPL_OthEx.NewRow();
                                withBlock4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock4["AY"] = TPITRMod1.strAY;
                                withBlock4["Description"] = strTag;
                                withBlock4["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock4["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock4["ITRType"] = "ITR-6";
                                dtPL_OthEx.Rows.Add(withBlock4);
                            }
                        }
                        break;
                    }

                case "PL_BadD":
                    {
                        int loopTo5 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo5; i++)
                        {
                            {
                                DataRow withBlock5 = dtPL_BadD.NewRow();
                                withBlock5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock5["AY"] = TPITRMod1.strAY;
                                withBlock5["Description"] = strTag;
                                withBlock5["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock5["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock5["ITRType"] = "ITR-6";
                                dtPL_BadD.Rows.Add(withBlock5);
                            }
                        }
                        break;
                    }

                // The PLIAS_ cases repeat the PL_ cases but write to separate tables. They are
                // meant for calls made with a non-empty strAccountType, whose query returns IASPL
                // rows.
                case "PLIAS_TR_OOR":
                    {
                        int loopTo6 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo6; i++)
                        {
                            {
                                DataRow withBlock6 = dtPLIAS_TR_OOR.NewRow();
                                withBlock6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock6["AY"] = TPITRMod1.strAY;
                                withBlock6["Description"] = strTag;
                                withBlock6["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock6["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock6["ITRType"] = "ITR-6";
                                dtPLIAS_TR_OOR.Rows.Add(withBlock6);
                            }
                        }
                        break;
                    }

                case "PLIAS_TR_ODE":
                    {
                        int loopTo7 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo7; i++)
                        {
                            {
                                DataRow withBlock7 = dtPLIAS_TR_ODE.NewRow();
                                withBlock7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock7["AY"] = TPITRMod1.strAY;
                                withBlock7["Description"] = strTag;
                                withBlock7["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock7["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock7["ITRType"] = "ITR-6";
                                dtPLIAS_TR_ODE.Rows.Add(withBlock7);
                            }
                        }
                        break;
                    }

                case "PLIAS_AOI":
                    {
                        int loopTo8 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo8; i++)
                        {
                            {
                                DataRow withBlock8 = dtPLIAS_AOI.NewRow();
                                withBlock8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock8["AY"] = TPITRMod1.strAY;
                                withBlock8["Description"] = strTag;
                                withBlock8["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock8["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock8["ITRType"] = "ITR-6";
                                dtPLIAS_AOI.Rows.Add(withBlock8);
                            }
                        }
                        break;
                    }

                case "PLIAS_OthEx":
                    {
                        int loopTo9 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo9; i++)
                        {
                            {
                                DataRow withBlock9 = dtPLIAS_OthEx.NewRow();
                                withBlock9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock9["AY"] = TPITRMod1.strAY;
                                withBlock9["Description"] = strTag;
                                withBlock9["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock9["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock9["ITRType"] = "ITR-6";
                                dtPLIAS_OthEx.Rows.Add(withBlock9);
                            }
                        }
                        break;
                    }

                case "PLIAS_BadD":
                    {
                        int loopTo10 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo10; i++)
                        {
                            {
                                DataRow withBlock10 = dtPLIAS_BadD.NewRow();
                                withBlock10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock10["AY"] = TPITRMod1.strAY;
                                withBlock10["Description"] = strTag;
                                withBlock10["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock10["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock10["ITRType"] = "ITR-6";
                                dtPLIAS_BadD.Rows.Add(withBlock10);
                            }
                        }
                        break;
                    }

                // The two PLIAS_ItemsNotRecls and PLIAS_ItemsRecls cases have no PL_ counterpart
                // in this switch.
                case "PLIAS_ItemsNotRecls":
                    {
                        int loopTo11 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo11; i++)
                        {
                            {
                                DataRow withBlock11 = dtPLIAS_ItemsNotRecls.NewRow();
                                withBlock11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock11["AY"] = TPITRMod1.strAY;
                                withBlock11["Description"] = strTag;
                                withBlock11["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock11["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock11["ITRType"] = "ITR-6";
                                dtPLIAS_ItemsNotRecls.Rows.Add(withBlock11);
                            }
                        }
                        break;
                    }

                case "PLIAS_ItemsRecls":
                    {
                        int loopTo12 = dtDetails.Rows.Count - 1;
                        for (int i = 0; i <= loopTo12; i++)
                        {
                            {
                                DataRow withBlock12 = dtPLIAS_ItemsRecls.NewRow();
                                withBlock12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                withBlock12["AY"] = TPITRMod1.strAY;
                                withBlock12["Description"] = strTag;
                                withBlock12["Col1"] = dtDetails.Rows[i]["Discription"].ToString();
                                withBlock12["Col2"] = Conversion.Val(dtDetails.Rows[i]["Amount"].ToString());
                                withBlock12["ITRType"] = "ITR-6";
                                dtPLIAS_ItemsRecls.Rows.Add(withBlock12);
                            }
                        }
                        break;
                    }
            }
        }

        /// <summary>
        /// Takes the amount in column 5 of row intBFLARow of sprSetoffBfLosses_Sheet1 and spreads
        /// it over columns 5, 4, 3, 2 and 1 of row intCGRow in sprSetOffCY_Sheet1. A column keeps
        /// its value while the remainder is larger than it. The first column the remainder does not
        /// exceed is set to that remainder, and every lower-numbered column is set to 0. When the
        /// remainder passes column 2, column 1 gets it outright. Afterwards the five cells add up
        /// to the starting amount. Example: 100 against 30, 50, 40, 10, 5 in columns 5 to 1 gives
        /// 30, 50, 20, 0, 0.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double dblAmt;
            // Only this cell of sprSetoffBfLosses_Sheet1 is read; that grid is never written.
            // Conversion.Val turns a blank or non-numeric cell into 0.
            dblAmt = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
            // An amount equal to the column 5 value takes the else branch, so column 5 keeps that
            // same value and dblAmt drops to 0.
            if (dblAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                dblAmt -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                // Column 5 is cut down to the whole amount. Because dblAmt becomes 0, the branches
                // below set columns 4 to 1 to 0.
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = dblAmt;
                dblAmt = 0d;
            }

            if (dblAmt > 0d)
            {
                // Column 4 is compared with what is left after column 5. With 100 and 30 in column
                // 5, the remainder 70 is checked against column 4.
                if (dblAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    dblAmt -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = dblAmt;
                    dblAmt = 0d;
                }
            }
            else
            {
                // When the amount ran out at column 5, columns 1 to 4 are all set to 0. The later
                // else branches set some of these to 0 again, which changes nothing.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
            }

            // Column 3 takes the same step. A remainder that does not exceed column 3 replaces it,
            // and the next stage then sets columns 1 and 2 to 0.
            if (dblAmt > 0d)
            {
                if (dblAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    dblAmt -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = dblAmt;
                    dblAmt = 0d;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }

            // This is the last comparison. A remainder larger than column 2 passes column 2
            // unchanged and goes on to column 1.
            if (dblAmt > 0d)
            {
                if (dblAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    dblAmt -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = dblAmt;
                    dblAmt = 0d;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }

            // Column 1 is not compared with anything. Whatever is still left replaces its old
            // value, so the five columns add back to the starting amount even if that is more than
            // column 1 held.
            if (dblAmt > 0d)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = dblAmt;
                dblAmt = 0d;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }
    }
}

/*
 * Loads saved deduction data for the current assessee (TPITRMod1.intAssesseeNo) and assessment
 * year (TPITRMod1.strAY) from database tables into the form's spreadsheet grids and text boxes.
 * Fill_VIA_80Details splits Deduction rows between a general grid and an 80P grid, turning each
 * 80P subsection key into a numeric code through Fill80PBussCode and adding one combined 80P row
 * to the general grid. It then runs the grids' change handlers and, when dtTaxDetails holds a row,
 * trims deductible amounts so they add up to no more than that row's DeductibleAmtTotal. After
 * that it fills the 80IA, 80IB and 80IC text boxes. FillDeduction_80GGC_80IAC_80LA fills three
 * further grids the same way. Each query is built in the shared TPITRMod1.strsql, which every step
 * overwrites.
 */
using System;
using System.Data;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Grids are filled from row 0 over whatever they already hold, and they only grow. Text
        /// boxes with no matching database row keep the text they had before.
        /// </summary>
        private void Fill_VIA_80Details()
        {

            // row is the next free row in sprDeduction and row1 the next free row in spr80P. The
            // two advance on their own, depending on which grid each record goes to.
            int row = 0, row1 = 0;
            long total80P = 0L;
            TPITRMod1.strsql = "select Deduction,DedGrossAmt,DeductibleAmt,DedOtherInfo from Deduction where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            // In this checked block, the short cast of the row count, the RowCount increments and
            // the long cast of the rounded total throw OverflowException instead of wrapping.
            checked
            {
                // The counter is a short, so a table with more than 32768 rows makes the cast
                // throw.
                for (short loopTo = (short)(dt.Rows.Count - 1), i = 0; i <= loopTo; i++)
                {
                    // The general grid grows only when row reaches its current RowCount. An
                    // existing larger grid is reused, and rows beyond the data keep their old
                    // contents.
                    if (row >= sprDeduction_Sheet1.RowCount)
                        sprDeduction_Sheet1.RowCount += 1;
                    // The section code is the text before the first '-', trimmed, so "80P - x"
                    // gives "80P". The comparison is binary, so "80p" is not matched and goes to
                    // the general grid.
                    if (Operators.CompareString(dt.Rows[i]["Deduction"].ToString().Split('-').ElementAt(0).Trim(), "80P", false) == 0)
                    {
                        if (row1 >= spr80P_Sheet1.RowCount)
                            spr80P_Sheet1.RowCount += 1;
                        spr80P_Sheet1.Cells[row1, 0].Text = dt.Rows[i]["DedOtherInfo"].ToString();
                        // Column 0 holds the subsection key from DedOtherInfo. Column 1 holds its
                        // code, or the key itself when Fill80PBussCode has no mapping for it.
                        spr80P_Sheet1.Cells[row1, 1].Value = Fill80PBussCode(Conversions.ToString(spr80P_Sheet1.Cells[row1, 0].Value));
                        // Conversion.Val reads the leading number and gives 0 for text that does
                        // not start with one. Columns 2 and 3 both take DeductibleAmt.
                        spr80P_Sheet1.Cells[row1, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                        spr80P_Sheet1.Cells[row1, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                        row1 += 1;
                        // Each amount is rounded to a whole number as it is added, so 10.4 + 10.4
                        // gives 20, not 21.
                        total80P = (long)Math.Round(total80P + Conversion.Val(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString())));
                    }
                    else
                    {
                        sprDeduction_Sheet1.Cells[row, 0].Text = dt.Rows[i]["Deduction"].ToString().Split('-').ElementAt(0).Trim();
                        sprDeduction_Sheet1.Cells[row, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DedGrossAmt"].ToString()));
                        sprDeduction_Sheet1.Cells[row, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                        row += 1;
                    }
                }

                // All 80P records end up as one row in the general grid at the next free position,
                // holding the summed amount. If the total is zero, no such row is written.
                if (total80P != 0L)
                {
                    sprDeduction_Sheet1.Cells[row, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[row, 1].Text = Conversions.ToString(total80P);
                    sprDeduction_Sheet1.Cells[row, 2].Text = Conversions.ToString(total80P);
                }

                // Both handlers are called directly with null sender and arguments. This happens
                // before the check below, which reads txtTotalDeductionAllowable.
                sprDeduction_Change(null, null);
                spr80P_Change(null, null);
                // Capping runs only when tax details are loaded and the allowable total on screen
                // is greater than DeductibleAmtTotal.
                if ((dtTaxDetails.Rows.Count > 0) && (Conversion.Val(txtTotalDeductionAllowable.Text) > Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString())))
                {
                    double val = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                    int loopTo1 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
                    // The loop spends the cap down the grid in order. With a cap of 100 and
                    // deductible values 60, 70 and 30: row 0 leaves 40, row 1 is cut to 40 and the
                    // cap drops to 0, and row 2 is set to 0, so the column adds up to 100.
                    for (row = 0; row <= loopTo1; row++)
                    {
                        if (Conversion.Val(sprDeduction_Sheet1.Cells[row, 2].Value) >= val & val >= 0d)
                        {
                            sprDeduction_Sheet1.Cells[row, 2].Value = val;
                            val = 0d;
                        }
                        else
                        {
                            val -= Conversion.Val(sprDeduction_Sheet1.Cells[row, 2].Value);
                        }

                    }
                }


                // This runs again because the capping loop has just changed column 2 values.
                sprDeduction_Change(null, null);
            }


            // Only the first matching row is used, for both 80IA and 80IB below.
            TPITRMod1.strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtInfraStructure"].ToString()));
                txtPOWER.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPower"].ToString()));
            }

            TPITRMod1.strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtJammuKashmir"].ToString()));
                txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtMineralOil"].ToString()));
                txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtHouseProjects"].ToString()));
                txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPackaging"].ToString()));
                txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtChainFacility"].ToString()));
            }

            // Unlike the other queries, AssesseeNo is written here as a quoted string literal.
            TPITRMod1.strsql = "select * from DeductionSec80IC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                for (int loopTo2 = dt.Rows.Count - 1, i = 0; i <= loopTo2; i++)
                {
                    // SrNo picks the target box. Values "3" and any other unlisted value are
                    // ignored. If several rows share a SrNo, the last one read wins. DeductionAmt
                    // is copied as raw text without Conversion.Val.
                    string switchExpr138 = dt.Rows[i]["SrNo"].ToString();
                    switch (switchExpr138)
                    {
                        case "0":
                            {
                                txtINDSTRL_SIKKIM.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "1":
                            {
                                txtINDSRTL_HP.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "2":
                            {
                                txtINDSRTL_UTTARANCHAL.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "4":
                            {
                                txtINDSRTL_ASSAM.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "5":
                            {
                                txtINDSRTL_ARUNPRADESH.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "6":
                            {
                                txtINDSRTL_MANIPUR.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "7":
                            {
                                txtINDSRTL_MIZORAM.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "8":
                            {
                                txtINDSRTL_MEGHALAYA.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "9":
                            {
                                txtINDSRTL_NAGALND.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }

                        case "10":
                            {
                                txtINDSRTL_TRIPURA.Text = dt.Rows[i]["DeductionAmt"].ToString();
                                break;
                            }
                    }
                }

                // This disposes the 80IC table only after all of its rows have been copied.
                dt.Dispose();
            }

        }

        /// <summary>
        /// Fills the 80GGC, 80IAC and 80LA grids for the current assessee and year. Only the 80GGC
        /// and 80LA grids get their change handler called afterwards.
        /// </summary>
        private void FillDeduction_80GGC_80IAC_80LA()
        {
            var dt = new DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                int loopTo = dt.Rows.Count - 1;
                // i is not declared here, so the loop writes to a member of the form and leaves it
                // equal to the number of rows read.
                for (i = 0; i <= loopTo; i++)
                {
                    // Comparing with RowCount - 1 keeps one blank row after the data. With
                    // RowCount 1, i = 0 makes it 2, so row 1 stays empty.
                    if (i >= spr80GGC_Sheet1.RowCount - 1)
                        spr80GGC_Sheet1.RowCount += 1;
                    spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                    spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                    spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
                    spr80GGC_Sheet1.Cells[i, 7].Text = dt.Rows[i]["Name"].ToString();
                    // All columns are copied as raw text, with no numeric conversion.
                    spr80GGC_Sheet1.Cells[i, 8].Text = dt.Rows[i]["PAN"].ToString();
                }
            }

            // This runs after the 80GGC rows are in, so the handler sees the loaded contributions.
            spr80GGC_Change(null, null);
            TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                checked
                {
                    // As in the general deduction grid, a short counter means a table with more
                    // than 32768 rows throws here.
                    for (short loopTo1 = (short)(dt.Rows.Count - 1), row = 0; row <= loopTo1; row++)
                    {
                        // This uses the same spare-row rule as the 80GGC grid.
                        if (row >= sprSch80IAC_Sheet1.RowCount - 1)
                            sprSch80IAC_Sheet1.RowCount += 1;
                        sprSch80IAC_Sheet1.Cells[row, 0].Text = dt.Rows[row]["DateIncorporation"].ToString();
                        sprSch80IAC_Sheet1.Cells[row, 1].Text = dt.Rows[row]["NatureofBuss"].ToString();
                        sprSch80IAC_Sheet1.Cells[row, 2].Text = dt.Rows[row]["CertificateNo"].ToString();
                        sprSch80IAC_Sheet1.Cells[row, 3].Text = dt.Rows[row]["FirstAY"].ToString();
                        sprSch80IAC_Sheet1.Cells[row, 4].Text = dt.Rows[row]["DeductionAmt"].ToString();
                    }
                }
            }

            // The 80LA rows are read into the same dt variable, replacing the 80IAC result.
            TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                checked
                {
                    for (short loopTo2 = (short)(dt.Rows.Count - 1), row = 0; row <= loopTo2; row++)
                    {
                        // This also keeps one spare blank row after the last filled one.
                        if (row >= sprsch80LA_Sheet1.RowCount - 1)
                            sprsch80LA_Sheet1.RowCount += 1;
                        sprsch80LA_Sheet1.Cells[row, 0].Text = dt.Rows[row]["Typeofentity"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 1].Text = dt.Rows[row]["TypeofIncome"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 2].Text = dt.Rows[row]["AuthoReigistration"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 3].Text = dt.Rows[row]["DateofRegist"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 4].Text = dt.Rows[row]["RegistrationNo"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 5].Text = dt.Rows[row]["FirstAY"].ToString();
                        sprsch80LA_Sheet1.Cells[row, 6].Text = dt.Rows[row]["DeductionAmt"].ToString();
                    }
                }
            }

            sprsch80LA_Change(null, null);
            // This disposes only the last table read, which is the 80LA result.
            dt.Dispose();
        }

        /// <summary>
        /// Turns an 80P subsection key into a five-digit code. Any key not listed is returned
        /// unchanged, so the grid shows the key itself.
        /// </summary>
        private string Fill80PBussCode(string strP)
        {
            switch (strP)
            {
                // The keys run in order from Sec80P2ai to Sec80P2f and map to consecutive codes
                // from 23001 to 23013.
                case "Sec80P2ai":
                    {
                        strP = "23001";
                        break;
                    }

                case "Sec80P2aii":
                    {
                        strP = "23002";
                        break;
                    }

                case "Sec80P2aiii":
                    {
                        strP = "23003";
                        break;
                    }

                case "Sec80P2aiv":
                    {
                        strP = "23004";
                        break;
                    }

                case "Sec80P2av":
                    {
                        strP = "23005";
                        break;
                    }

                case "Sec80P2avi":
                    {
                        strP = "23006";
                        break;
                    }

                case "Sec80P2avii":
                    {
                        strP = "23007";
                        break;
                    }

                case "Sec80P2b":
                    {
                        strP = "23008";
                        break;
                    }

                case "Sec80P2ci":
                    {
                        strP = "23009";
                        break;
                    }

                case "Sec80P2cii":
                    {
                        strP = "23010";
                        break;
                    }

                case "Sec80P2d":
                    {
                        strP = "23011";
                        break;
                    }

                case "Sec80P2e":
                    {
                        strP = "23012";
                        break;
                    }

                case "Sec80P2f":
                    {
                        strP = "23013";
                        break;
                    }
            }

            return strP;
        }
    }
}

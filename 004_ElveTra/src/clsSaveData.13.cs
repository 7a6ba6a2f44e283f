/*
 * Rebuilds one assessee's other-source income records for the current assessment year from the
 * open 2025 ITR entry form. SaveOS2025 picks the form by ITRName, deletes that assessee's
 * OthIncome rows with MinorNo 0, then, only if the form's total is nonzero, adds fresh rows from
 * the grids and text boxes. Each branch sends the same select text to Connect.GetTable and
 * Connect.UpdateDataSet, so that SQL must be set first and stay unchanged until the write. The
 * shared TPITRMod1.strsql field carries that SQL between calls. The ITR2 branch also replaces the
 * assessee's OthIncomeCommonExpenses rows for the year after the income rows are written.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using System.Data.SqlClient;
using MySql.Data.MySqlClient;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Grid;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Tables;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf.Interactive;
using System.Net.NetworkInformation;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace ElveTra
{
    public partial class clsSaveData
    {
        // Saving OSTable data for ITR1, ITR4 and ITR2
        void SaveOS2025(string ITRName, long lnAssNoNew)
        {
            // Only "1", "4" and "2" are handled; any other ITRName returns without running any
            // SQL.
            string StrNameCheck = ITRName;
            if (StrNameCheck == "1")
            {
                // The delete runs before the total is checked, so a zero or blank total still
                // clears earlier rows. Only rows with MinorNo '0' are removed; rows under other
                // MinorNo values stay.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                // Conversion.Val reads the leading number in the text and gives 0 for blank or
                // non-numeric input, so an empty total skips the rebuild and leaves the assessee
                // with no OthIncome rows.
                if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtOtherIncome.Text) != 0)
                {
                    // This runs after the delete with the same filter, so the rows it selected
                    // were just removed and the table mainly supplies the column layout for the
                    // new rows. The same strsql text is later handed to UpdateDataSet, so it must
                    // not be overwritten in between.
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                    DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                    DataRow dRow = default(DataRow);
                    // Holds the family-pension deduction. It is reset to 0 for every grid row, so
                    // only a FAP row has its taxable amount reduced.
                    double dbl57iia = 0;
                    // With no non-empty rows the upper bound is -1 and the loop body never runs.
                    // Convert.ToInt16 throws OverflowException if the count goes past 32767.
                    for (short i = 0; i <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR1_25.sprOS_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        dRow = dt.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = 0;
                        dbl57iia = 0;
                        // Column 0 holds a source code. Known codes map to fixed descriptions, and
                        // any other code takes the free text in column 1.
                        string strSourceCode = Convert.ToString(ElveTra.My.MyProject.Forms.frmITR1_25.sprOS_Sheet1.Cells[i, 0].Value);
                        if ((strSourceCode == "SAV"))
                        {
                            dRow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        }
                        else if ((strSourceCode == "IFD"))
                        {
                            dRow["strOthIncomeSource"] = "Bank FDR Interest";
                        }
                        else if ((strSourceCode == "TAX"))
                        {
                            dRow["strOthIncomeSource"] = "Interest on IT Refund";
                        }
                        else if ((strSourceCode == "FAP"))
                        {
                            dRow["strOthIncomeSource"] = "Family Pension";
                            // For example, a FAP amount of 40000 with txtDed57iia "15000" stores
                            // OthIncome 40000 and OthIncTaxable 25000. If the grid has more than
                            // one FAP row, each one subtracts the full txtDed57iia amount.
                            dbl57iia = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtDed57iia.Text);
                        }
                        else
                        {
                            dRow["strOthIncomeSource"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        // Column 2 is the amount. For every code except FAP, OthIncTaxable equals
                        // OthIncome because dbl57iia stays 0.
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprOS_Sheet1.Cells[i, 2].Value);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprOS_Sheet1.Cells[i, 2].Value) - dbl57iia;
                        dt.Rows.Add(dRow);
                    }

                    // Exempt income goes into the same table after the taxable rows. These rows
                    // never set OthIncTaxable; OthIncOthInfo marks them instead.
                    for (short i = 0; i <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        dRow = dt.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = 0;
                        // AGRI maps to a fixed description. OTH takes the typed text in column 1,
                        // and any other value keeps the text of column 0 itself. Interaction.IIf
                        // evaluates both of its branches and returns an object.
                        if (Convert.ToString(ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.Cells[i, 0].Value) == "AGRI")
                        {
                            dRow["strOthIncomeSource"] = "Agricultural Income";
                        }
                        else
                        {
                            dRow["strOthIncomeSource"] = Interaction.IIf(Convert.ToString(ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.Cells[i, 0].Value) == "OTH", ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.Cells[i, 1].Text, ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.Cells[i, 0].Text);
                        }

                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprExemptIncome_Sheet1.Cells[i, 2].Value);
                        // These rows are tagged in upper case "EXEMPT", while the ITR2 branch
                        // stores "Exempt".
                        dRow["OthIncOthInfo"] = "EXEMPT";
                        dt.Rows.Add(dRow);
                    }

                    // Writes the rows added to dt, using the select text from the GetTable call
                    // above.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dt);
                }
            }
            else if (StrNameCheck == "4")
            {
                // Follows the same steps as the ITR1 branch, but reads frmITR4_25 and uses
                // txtOtherIncom as the gate.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtOtherIncom.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                    DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                    DataRow dRow = default(DataRow);
                    double dbl57iia = 0;
                    // The bound and the Int16 conversion behave as in the ITR1 loop. Zero
                    // non-empty rows means no iterations.
                    for (short j = 0; j <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR4_25.sprOS_Sheet1.NonEmptyRowCount - 1); j++)
                    {
                        dRow = dt.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = 0;
                        dbl57iia = 0;
                        // Uses the same code-to-description mapping as ITR1. Column 1 is read only
                        // for codes outside SAV, IFD, TAX and FAP.
                        string strSourceCode = Convert.ToString(ElveTra.My.MyProject.Forms.frmITR4_25.sprOS_Sheet1.Cells[j, 0].Value);
                        if ((strSourceCode == "SAV"))
                        {
                            dRow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        }
                        else if ((strSourceCode == "IFD"))
                        {
                            dRow["strOthIncomeSource"] = "Bank FDR Interest";
                        }
                        else if ((strSourceCode == "TAX"))
                        {
                            dRow["strOthIncomeSource"] = "Interest on IT Refund";
                        }
                        else if ((strSourceCode == "FAP"))
                        {
                            dRow["strOthIncomeSource"] = "Family Pension";
                            // The deduction is subtracted only on FAP rows, so OthIncTaxable =
                            // column 2 value minus txtDed57iia.
                            dbl57iia = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtDed57iia.Text);
                        }
                        else
                        {
                            dRow["strOthIncomeSource"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprOS_Sheet1.Cells[j, 1].Text;
                        }

                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprOS_Sheet1.Cells[j, 2].Value);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprOS_Sheet1.Cells[j, 2].Value) - dbl57iia;
                        dt.Rows.Add(dRow);
                    }
                    // These ITR4 exempt rows go into the same table with the upper-case "EXEMPT"
                    // tag and no OthIncTaxable value.
                    for (short j = 0; j <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.NonEmptyRowCount - 1); j++)
                    {
                        dRow = dt.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = 0;
                        if (Convert.ToString(ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.Cells[j, 0].Value) == "AGRI")
                        {
                            dRow["strOthIncomeSource"] = "Agricultural Income";
                        }
                        else
                        {
                            dRow["strOthIncomeSource"] = Interaction.IIf(Convert.ToString(ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.Cells[j, 0].Value) == "OTH", ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.Cells[j, 1].Text, ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.Cells[j, 0].Text);
                        }

                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprExemptIncome_Sheet1.Cells[j, 2].Value);
                        dRow["OthIncOthInfo"] = "EXEMPT";
                        dt.Rows.Add(dRow);
                    }

                    // One UpdateDataSet call stores both the taxable and the exempt rows added
                    // above.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dt);
                }
            }
            else if (StrNameCheck == "2")
            {
                // Uses the same delete as the other forms. It still runs when the total below is
                // zero.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                // The ITR2 form has no source-code grid for fixed income heads. Each head has its
                // own text box, and txtIncomeFrmOthSrc is the gate for all of them.
                if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtIncomeFrmOthSrc.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
                    DataTable dtOSIncome = Connect.GetTable(TPITRMod1.strsql);
                    DataRow dRow = default(DataRow);
                    // Each nonzero text box adds one row with OthIncome and OthIncTaxable equal. A
                    // head left at zero or blank adds no row. MinorNo is set as the string "0"
                    // here and as the number 0 in the other branches.
                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDividendOthThan22e.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Other Dividend";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDividendOthThan22e.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDividendOthThan22e.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSbnksaving.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSbnksaving.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSbnksaving.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTermDeposit.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Bank FDR Interest";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTermDeposit.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTermDeposit.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTaxRefund.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Interest on IT Refund";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTaxRefund.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSTaxRefund.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSotherinterest.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        // This row gets the same "Interest on IT Refund" description as the
                        // txtOSTaxRefund row, so two rows can carry that description with separate
                        // amounts.
                        dRow["strOthIncomeSource"] = "Interest on IT Refund";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSotherinterest.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtOSotherinterest.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtRentalIncome.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        // Rental income entered here is stored under this fixed description as
                        // fully taxable other-source income.
                        dRow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtRentalIncome.Text);
                        dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtRentalIncome.Text);
                        dtOSIncome.Rows.Add(dRow);
                    }

                    // Unlike the ITR1 and ITR4 grids, the amount here is in column 1, and rows
                    // whose amount is zero are skipped.
                    for (short i = 0; i <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.Cells[i, 1].Value) != 0)
                        {
                            dRow = dtOSIncome.NewRow();
                            dRow["AssesseeNo"] = lnAssNoNew.ToString();
                            dRow["AY"] = TPITRMod1.strAY;
                            dRow["MinorNo"] = "0";
                            string strSource = ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.Cells[i, 0].Text;
                            // The match is on the exact dropdown text. The two listed entries are
                            // stored under shorter descriptions, and any other text, including a
                            // slightly different spelling, is copied unchanged.
                            if ((strSource == "115BB (Winnings from lotteries, puzzles, races, games etc.)"))
                            {
                                dRow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                            }
                            else if ((strSource == "115BBDA -Dividend income from domestic company"))
                            {
                                dRow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                            }
                            else
                            {
                                dRow["strOthIncomeSource"] = ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.Cells[i, 0].Text;
                            }

                            dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.Cells[i, 1].Value);
                            dRow["OthIncTaxable"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.sprOSOther_Sheet1.Cells[i, 1].Value);
                            dtOSIncome.Rows.Add(dRow);
                        }
                    }

                    // Exempt heads store OthIncTaxable 0 and the mixed-case tag "Exempt", so they
                    // add to OthIncome without adding to the taxable amount.
                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtInterestExmptIncome.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Other Interest";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtInterestExmptIncome.Text);
                        dRow["OthIncOthInfo"] = "Exempt";
                        dRow["OthIncTaxable"] = 0;
                        dtOSIncome.Rows.Add(dRow);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDividendsIncome.Text) != 0)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Dividend";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDividendsIncome.Text);
                        dRow["OthIncOthInfo"] = "Exempt";
                        dRow["OthIncTaxable"] = 0;
                        dtOSIncome.Rows.Add(dRow);
                    }

                    // Every non-empty row is added, even one whose amount is zero. The amount
                    // comes from column 0, and the description is always the fixed "Other Income".
                    for (short i = 0; i <= Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR2_25.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        dRow = dtOSIncome.NewRow();
                        dRow["AssesseeNo"] = lnAssNoNew.ToString();
                        dRow["AY"] = TPITRMod1.strAY;
                        dRow["MinorNo"] = "0";
                        dRow["strOthIncomeSource"] = "Other Income";
                        dRow["OthIncome"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.sprOtherExemptDetails_Sheet1.Cells[i, 0].Value);
                        dRow["OthIncOthInfo"] = "Exempt";
                        dRow["OthIncTaxable"] = 0;
                        dtOSIncome.Rows.Add(dRow);
                    }

                    // The income rows are written before the expense table is touched, so a
                    // failure in the expense SQL below leaves the new income rows already saved.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dtOSIncome);
                    // The expense delete filters by assessee and year only, with no MinorNo
                    // condition. It sits inside the nonzero-total branch, so a zero total leaves
                    // the existing expense rows in place.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    TPITRMod1.strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtExpensesSec57.Text) != 0)
                    {
                        // The amount is the numeric result of Conversion.Val turned back into
                        // text, and AssesseeNo is written unquoted. For example, "2500" becomes
                        // the value 2500 with description 'Others'.
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY.ToString() + "','Others'," + Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtExpensesSec57.Text).ToString() + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDepreciationSec57.Text) != 0)
                    {
                        // Depreciation under the same section is stored as its own row. When both
                        // expense boxes hold amounts, the year gets two rows, 'Others' and
                        // 'Depreciation'.
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY.ToString() + "','Depreciation'," + Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_25.txtDepreciationSec57.Text).ToString() + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                }
            }
        }
    }
}

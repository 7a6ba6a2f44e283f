/*
 * Loads one assessee's saved records for the current assessment year into this form's grids and
 * text boxes, handles focus and combo events on some of its grids, and chooses which save routine
 * to run. Each loader builds its query from the shared TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY, stores it in TPITRMod1.strsql and runs it through Connect.GetTable. Numeric
 * columns pass through Conversion.Val, so empty or non-numeric values appear as 0. After a grid is
 * filled, its Change handler is called with null arguments so the values that depend on the grid
 * are worked out again.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Copies each HPIntBorrowCap row into the same-numbered row of sprHPInterest, in a fixed
        /// order of eight columns, and adds grid rows only when the data has more rows than the
        /// grid. Rows past the data count keep whatever they already held.
        /// </summary>
        private void FillHPInterestonBorrowedcapital()
        {
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                // n is the last row index, held as a short, so the checked cast throws
                // OverflowException once the table has more than 32768 rows.
                short n = checked((short)(dt.Rows.Count - 1));
                short i = 0;
                while (i <= n)
                {
                    // Adds exactly one row when the index reaches RowCount. For example, a 3-row
                    // grid and 5 data rows gain a row at i=3 and another at i=4, ending with 5
                    // rows.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                    {
                        sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
                    }

                    sprHPInterest_Sheet1.Cells[i, 0].Text = dt.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = dt.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = dt.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = dt.Rows[i]["LoanACNo"].ToString();

                    // The sanction date is written only when the text parses as a date; otherwise
                    // the cell keeps its earlier text.
                    if (Information.IsDate(dt.Rows[i]["LoanSanctionDate"].ToString()))
                    {
                        sprHPInterest_Sheet1.Cells[i, 4].Text = dt.Rows[i]["LoanSanctionDate"].ToString();
                    }

                    // Conversion.Val reads the leading number and gives 0 for empty text, so a
                    // null amount shows "0" and "1200abc" shows "1200".
                    sprHPInterest_Sheet1.Cells[i, 5].Text = (Conversions.ToString(Conversion.Val(dt.Rows[i]["LoanTotAmt"].ToString())));
                    sprHPInterest_Sheet1.Cells[i, 6].Text = (Conversions.ToString(Conversion.Val(dt.Rows[i]["LoanOutStandingAmt"].ToString())));
                    sprHPInterest_Sheet1.Cells[i, 7].Text = (Conversions.ToString(Conversion.Val(dt.Rows[i]["IntAmt"].ToString())));
                    checked { ++i; }
                }
            }

            // Runs even when no rows were found, so the dependent values are refreshed in both
            // cases.
            sprHPInterest_Change(null, null);
        }

        /// <summary>
        /// Reads DueDate from the first InterestDetails row only. Two particular stored dates are
        /// shown in the combo as different fixed values, and any other valid date is shown as
        /// stored. A missing row or an unparseable date leaves the combo unchanged.
        /// </summary>
        private void FillITRDueDate()
        {
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ;";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count >= 1)
            {
                if (Information.IsDate(dt.Rows[0]["DueDate"].ToString()))
                {
                    // The comparison is made on parsed DateTime values, so it also matches stored
                    // text written in another format that parses to the same date.
                    if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("16/09/2025")) == 0)
                    {
                        cboITRDueDate.Text = "31/07/2025";
                    }
                    else if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                    {
                        cboITRDueDate.Text = "31/10/2025";
                    }
                    else
                        cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
                }
            }
        }

        /// <summary>
        /// Fills the updated-return section from the single ITRU row, then fills its grids from
        /// ITRUDep and ITRUTaxDetails. The child tables are queried only when an ITRU row exists,
        /// so with no saved row the whole section is left untouched.
        /// </summary>
        private void FillITRU()
        {
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            int m;

            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            short s139 = 0;
            short s140B = 0;

            if (dt.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";
                cboITRUITRType.Text = dt.Rows[0]["Revretu"].ToString();
                mskITRUpan.Text = dt.Rows[0]["Pan"].ToString();
                txtITRUAssesseeName.Text = dt.Rows[0]["AssName"].ToString();
                txtITRUAdhaarNo.Text = dt.Rows[0]["AdhaarNo"].ToString();
                txtITRUAdhaarId.Text = dt.Rows[0]["AadharId"].ToString();
                cboITRUField139.Text = dt.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = dt.Rows[0]["PreFiledRet"].ToString();
                txtITRUAck.Text = dt.Rows[0]["Ackno"].ToString();
                mskITRUDate.Text = dt.Rows[0]["OriginalDate"].ToString();
                // The receipt number and return date are copied from the acknowledgement fields
                // just set, so both pairs of boxes show the same values.
                txtReceiptNo.Text = txtITRUAck.Text;
                mskRetDate.Text = mskITRUDate.Text;
                cboITRUfill139.Text = dt.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = dt.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = dt.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = dt.Rows[0]["Updretu"].ToString();
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incsal"].ToString()));
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inchp"].ToString()));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["IncBp"].ToString()));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inccg"].ToString()));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incothe"].ToString()));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TotaddInc"].ToString()));
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Totinc"].ToString()));
                // This total comes from the form's current balance-total-income box rather than
                // from the stored row, so it reflects whatever that box holds when this method
                // runs.
                txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtpay"].ToString()));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtref"].ToString()));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtvalidret"].ToString()));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refuclaime"].ToString()));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Totrefissue"].ToString()));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Retofinc"].ToString()));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Regasstax"].ToString()));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refuissue"].ToString()));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refunotissue"].ToString()));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Addinc"].ToString()));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Netmt"].ToString()));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Taxpaid"].ToString()));
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Relief89"].ToString()));
                // Setting the count to 0 and then to 5 discards earlier reason entries and leaves
                // five empty rows.
                sprITRUReasons_Sheet1.RowCount = 0;
                sprITRUReasons_Sheet1.RowCount = 5;
                // m packs the flagged reasons into consecutive rows from row 0. For example, if
                // only IncnotRep and Reducarfwd are "True", row 0 gets 2 and row 1 gets 4. Each
                // test is an exact, case-sensitive match on "True".
                m = 0;
                if (Operators.CompareString(dt.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 1;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 2;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 3;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 4;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 5;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 6;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = 7;
                    m = checked(m + 1);
                }

                if (Operators.CompareString(dt.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[m, 0].Value = "OTH";
                    m = checked(m + 1);
                }

                // A positive stored 234B amount is added to the box's current value, not put in
                // its place. For example, 1500 already shown plus 300 stored gives 1800.
                if (Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()) > 0d)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()));
                }

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                // An empty table gives n2 = -1, so the loop body never runs.
                int n2 = checked(dt.Rows.Count - 1);
                m = 0;
                while (m <= n2)
                {
                    // Growing when m reaches RowCount-1 keeps one spare empty row below the data.
                    // For example, a 1-row grid filled with two records grows to 2 rows at m=0 and
                    // to 3 rows at m=1.
                    if (m >= checked(sprITRUReturn_Sheet1.RowCount - 1))
                    {
                        sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
                    }

                    sprITRUReturn_Sheet1.Cells[m, 0].Text = (Conversions.ToString(dt.Rows[m]["DepYear"]));
                    sprITRUReturn_Sheet1.Cells[m, 1].Text = (Conversions.ToString(dt.Rows[m]["RevRet"]));
                    sprITRUReturn_Sheet1.Cells[m, 2].Text = (Conversions.ToString(dt.Rows[m]["UpdRet"]));
                    checked { ++m; }
                }

                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                int n3 = checked(dt.Rows.Count - 1);
                m = 0;
                while (m <= n3)
                {
                    // Payments whose PaymentType equals "140B(1)" go to sprITRUTxPayment at row
                    // s139, and every other type goes to sprITRUTxPayment2 at row s140B. Each grid
                    // has its own counter, so both are packed from row 0 whatever the order of the
                    // rows.
                    if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(dt.Rows[m]["PaymentType"], "140B(1)", false)))
                    {
                        if (s139 >= checked(sprITRUTxPayment_Sheet1.RowCount - 1))
                        {
                            sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
                        }

                        sprITRUTxPayment_Sheet1.Cells[s139, 0].Text = Conversions.ToString(dt.Rows[m]["Bsrcode"]);
                        sprITRUTxPayment_Sheet1.Cells[s139, 1].Text = Conversions.ToString(dt.Rows[m]["Paymdate"]);
                        sprITRUTxPayment_Sheet1.Cells[s139, 2].Text = Conversions.ToString(dt.Rows[m]["Challanno"]);
                        sprITRUTxPayment_Sheet1.Cells[s139, 3].Text = Conversions.ToString(dt.Rows[m]["Amt"]);
                        checked { ++s139; }
                    }
                    else
                    {
                        if (s140B >= checked(sprITRUTxPayment2_Sheet1.RowCount - 1))
                        {
                            sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
                        }

                        sprITRUTxPayment2_Sheet1.Cells[s140B, 0].Text = Conversions.ToString(dt.Rows[m]["Bsrcode"]);
                        sprITRUTxPayment2_Sheet1.Cells[s140B, 1].Text = Conversions.ToString(dt.Rows[m]["Paymdate"]);
                        sprITRUTxPayment2_Sheet1.Cells[s140B, 2].Text = Conversions.ToString(dt.Rows[m]["Challanno"]);
                        sprITRUTxPayment2_Sheet1.Cells[s140B, 3].Text = Conversions.ToString(dt.Rows[m]["Amt"]);
                        checked { ++s140B; }
                    }
                    checked { ++m; }
                }

                // Both payment grids are refreshed only after every payment row has been placed.
                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                int n4 = checked(dt.Rows.Count - 1);
                m = 0;
                while (m <= n4)
                {
                    if (m >= checked(sprITRUReturn_Sheet1.RowCount - 1))
                    {
                        sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
                    }

                    sprITRUReturn_Sheet1.Cells[m, 0].Text = dt.Rows[m]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[m, 1].Text = dt.Rows[m]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[m, 2].Text = dt.Rows[m]["UpdRet"].ToString();
                    checked { ++m; }
                }
            }
        }


        /// <summary>
        /// When the chosen combo text contains "|", it is split on that bar. The third segment is
        /// written to column 0 and the second to column 1, and the first is dropped. For example,
        /// "X | 01001 | Growing" gives "Growing" and "01001". The text is assumed to have at least
        /// three segments.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string desc = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (desc.Contains("|"))
            {
                // Both splits use the copy taken in desc, so the second split still sees the full
                // text after column 0 has been overwritten.
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(desc, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(desc, "|")[1]);
            }
        }

        /// <summary>
        /// Enlarges spr80GGA while it has focus; the Leave handler below shrinks it again.
        /// </summary>
        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGA);
        }

        /// <summary>
        /// Shrinks spr80GGA back through MinimisedSprad when focus leaves it.
        /// </summary>
        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        /// <summary>
        /// Enlarges sprDeduction while it has focus, in the same way as spr80GGA.
        /// </summary>
        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprDeduction);
        }

        /// <summary>
        /// Shrinks sprDeduction again when focus leaves it, matching the Enter handler above.
        /// </summary>
        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprDeduction);
        }

        /// <summary>
        /// Chooses the save routine from TPITRMod1.blnIsMySql: false runs SaveITRDetailsSQL and
        /// true runs SaveITRDetailsMySQL. Neither routine is given strSave.
        /// </summary>
        private void SaveITRDetails(string strSave)
        {
            if (TPITRMod1.blnIsMySql == false)
            {
                SaveITRDetailsSQL();
            }
            else
            {
                SaveITRDetailsMySQL();
            }
        }
    }
}

/*
 * Loads and shows an assessee's saved ITR-U (updated return) data for the selected assessment
 * year, and supports the deduction and validation spread sheets on this form. FillITRU reads the
 * ITRU row for the assessee number and year held in TPITRMod1 and fills the text boxes and combos
 * from it. It then loads the reasons grid, the ITRUDep year grid and the two tax-payment grids,
 * and runs those grids' change handlers. sprDeduction_ComboCloseUp sets a hint note when a
 * deduction section is picked, and WriteErrorFile writes one message into the validation sheet.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms.VisualStyles;
using System.CodeDom.Compiler;
using FarPoint.Win.Spread;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Puts strText in column 0 of row IntRowNum of the validation sheet. When the sheet
        /// already has 50 or more rows, it first adds one row, so a sheet at 50 rows grows to 51
        /// before the write. Below 50 rows, the row count is left alone and the caller's row index
        /// is used as given.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                var withBlock = sprValidation_Sheet1;
                // The checked add throws on int overflow instead of wrapping to a negative row
                // count.
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Runs when a deduction section is picked in column 0. It puts a hint note on the amount
        /// cell in column 1 and, for some sections, resets that row's combo cell type through
        /// TPITRMod1.
        /// </summary>
        private void sprDeduction_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // A null cell text becomes "" through the ?? and falls into the default case, which
            // clears the note.
            string strDedSec = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
            switch (strDedSec ?? "")
            {
                case "80CCG":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                    break;
                }
                // 80D sets no note, so any note the amount cell already had stays in place.
                case "80D":
                {
                    break;
                }
                case "80DD":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                    string strSec1 = "80DD";
                    // The sheet goes through a local so it can be passed by ref, and whatever
                    // reference comes back is stored in the field. The row index is cast to short
                    // under checked, so a row above 32767 throws OverflowException.
                    var powerTemp = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText(strSec1, checked((short)e.Row), ref powerTemp);
                    sprDeduction_Sheet1 = powerTemp;
                    break;
                }
                case "80DDB":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000";
                    string strSec11 = "80DDB";
                    var powerTemp1 = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText(strSec11, checked((short)e.Row), ref powerTemp1);
                    sprDeduction_Sheet1 = powerTemp1;
                    break;
                }

                case "80CCDEmployeeOrSE":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                    break;
                }

                case "80CCDEmployer":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
                    break;
                }
                case "80U":
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                    string strSec12 = "80U";
                    var powerTemp2 = sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText(strSec12, checked((short)e.Row), ref powerTemp2);
                    sprDeduction_Sheet1 = powerTemp2;
                    break;
                }

                // Any section not listed above gets an empty note, so a hint left by an earlier
                // pick is removed.
                default:
                {
                    sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
                    break;
                }
            }
        }

        /// <summary>
        /// Does nothing when the ITRU table has no row for this assessee and year, so the controls
        /// keep their current values. Only the first matching row is read.
        /// </summary>
        private void FillITRU()
        {
            // The assessee number is numeric text. Any apostrophe in the year is doubled so it
            // stays inside the quoted literal.
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY?.Replace("'", "''") + "'";
            var _dataTable = Connect.GetTable(TPITRMod1.strsql);
            // Next free row in each tax-payment grid: val148P for 140B(1) payments and val148S for
            // all other payment types.
            short val148P = 0, val148S = 0;
            if (_dataTable.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";
                cboITRUITRType.Text = _dataTable.Rows[0]["Revretu"].ToString();
                mskITRUpan.Text = _dataTable.Rows[0]["Pan"].ToString();
                txtITRUAssesseeName.Text = _dataTable.Rows[0]["AssName"].ToString();
                txtITRUAdhaarNo.Text = _dataTable.Rows[0]["AdhaarNo"].ToString();
                txtITRUAdhaarId.Text = _dataTable.Rows[0]["AadharId"].ToString();
                cboITRUField139.Text = _dataTable.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = _dataTable.Rows[0]["PreFiledRet"].ToString();
                txtITRUAck.Text = _dataTable.Rows[0]["Ackno"].ToString();
                mskITRUDate.Text = _dataTable.Rows[0]["OriginalDate"].ToString();
                cboITRUfill139.Text = _dataTable.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = _dataTable.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = _dataTable.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = _dataTable.Rows[0]["Updretu"].ToString();
                // Conversion.Val reads the leading number and ignores what follows, so "12abc"
                // shows as 12 and an empty or non-numeric value shows as 0. This normalises each
                // stored amount before display.
                txtITRUSal.Text = (Conversion.Val(_dataTable.Rows[0]["Incsal"].ToString())).ToString();
                txtITRUHP.Text = (Conversion.Val(_dataTable.Rows[0]["Inchp"].ToString())).ToString();
                txtITRUBP.Text = (Conversion.Val(_dataTable.Rows[0]["IncBp"].ToString())).ToString();
                txtITRUCG.Text = (Conversion.Val(_dataTable.Rows[0]["Inccg"].ToString())).ToString();
                txtITRUOS.Text = (Conversion.Val(_dataTable.Rows[0]["Incothe"].ToString())).ToString();
                txtITRUTotHead.Text = (Conversion.Val(_dataTable.Rows[0]["TotaddInc"].ToString())).ToString();
                txtITRUtotInconLastValidRet.Text = (Conversion.Val(_dataTable.Rows[0]["Totinc"].ToString())).ToString();
                // This total is copied from the form's own total-income box, not from the saved
                // row.
                txtITRUTotIncPartBTI.Text = txtTotalIncome.Text;
                txtITRUAmtPayable.Text = (Conversion.Val(_dataTable.Rows[0]["Amtpay"].ToString())).ToString();
                txtITRUAmtRefundable.Text = (Conversion.Val(_dataTable.Rows[0]["Amtref"].ToString())).ToString();
                txtITRUAmtPayableonLastValidRet.Text = (Conversion.Val(_dataTable.Rows[0]["Amtvalidret"].ToString())).ToString();
                txtITRURefundClaimed.Text = (Conversion.Val(_dataTable.Rows[0]["Refuclaime"].ToString())).ToString();
                txtITRURefundIssue.Text = (Conversion.Val(_dataTable.Rows[0]["Totrefissue"].ToString())).ToString();
                txtITRU234F.Text = (Conversion.Val(_dataTable.Rows[0]["Retofinc"].ToString())).ToString();
                txtITRURegularSA.Text = (Conversion.Val(_dataTable.Rows[0]["Regasstax"].ToString())).ToString();
                txtITRUAggTaxLiaRefundIssue.Text = (Conversion.Val(_dataTable.Rows[0]["Refuissue"].ToString())).ToString();
                txtITRUAggTaxLiaRefundNotIssue.Text = (Conversion.Val(_dataTable.Rows[0]["Refunotissue"].ToString())).ToString();
                txtITRUAddiTaxLia.Text = (Conversion.Val(_dataTable.Rows[0]["Addinc"].ToString())).ToString();
                txtITRUNetAmtPayable.Text = (Conversion.Val(_dataTable.Rows[0]["Netmt"].ToString())).ToString();
                txtITRUTax140B.Text = (Conversion.Val(_dataTable.Rows[0]["Taxpaid"].ToString())).ToString();
                txtITRURelifamt.Text = (Conversion.Val(_dataTable.Rows[0]["Relief89"].ToString())).ToString();
                {
                    // Setting the count to 0 and then to 5 clears every old reason and leaves five
                    // blank rows.
                    var withBlock = sprITRUReasons_Sheet1;
                    withBlock.RowCount = 0;
                    withBlock.RowCount = 5;
                }

                // i is a form-level counter, not a local. Each flag that is true takes the next
                // row, in this fixed order. Example: if only IncnotRep and Chk148 are true, row 0
                // gets 2 and row 1 gets 9.
                i = 0;
                // CompareString with false is a binary, case-sensitive match, so only the exact
                // text "True" counts and a stored "true" or "1" is skipped.
                if (Operators.CompareString(_dataTable.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
                    i += 1;
                }

                // The OtherRate flag is stored as the code "OTH", not a number. It comes before
                // code 8 in the fill order.
                if (Operators.CompareString(_dataTable.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["chkLossNotReported"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 8;
                    i += 1;
                }

                if (Operators.CompareString(_dataTable.Rows[0]["Chk148"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 9;
                    i += 1;
                }

                // The section 148 date and DIN are copied as stored text, with no conversion.
                mskDate148.Text = _dataTable.Rows[0]["MskDate148"].ToString();
                txtDINNo.Text = _dataTable.Rows[0]["txtDIN148"].ToString();
                // A positive stored 234B interest is added to what the box already holds instead
                // of replacing it. Example: 500 on screen plus 200 saved shows 700. Zero or
                // negative stored values leave the box unchanged.
                if (Conversion.Val(_dataTable.Rows[0]["IntUS234B"].ToString()) > 0.0)
                    txtInterest234B.Text = (Conversion.Val(txtInterest234B.Text) + Conversion.Val(_dataTable.Rows[0]["IntUS234B"].ToString())).ToString();
                // Fills the return grid with one row per ITRUDep record: year in column 0,
                // revised-return value in column 1, updated-return value in column 2.
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY?.Replace("'", "''") + "'";
                _dataTable = new DataTable();
                _dataTable = Connect.GetTable(TPITRMod1.strsql);
                var loopTo = _dataTable.Rows.Count - 1;
                for (int k = 0; k <= loopTo; k++)
                {
                    // Adds a row once k reaches the last row. Example: with 3 rows, k = 2 raises
                    // the count to 4, so a blank row always stays after the filled ones.
                    if (k >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        var powerTemp = sprITRUReturn_Sheet1;
                        var withBlock1 = powerTemp;
                        withBlock1.RowCount = checked(withBlock1.RowCount + 1);
                        sprITRUReturn_Sheet1 = powerTemp;
                    }

                    sprITRUReturn_Sheet1.Cells[k, 0].Text = _dataTable.Rows[k]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[k, 1].Text = _dataTable.Rows[k]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[k, 2].Text = _dataTable.Rows[k]["UpdRet"].ToString();
                }

                // Tax-payment records are split by PaymentType. An exact "140B(1)" goes to the
                // first payment grid and every other value goes to the second. Each grid keeps its
                // own row counter.
                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY?.Replace("'", "''") + "'";
                _dataTable = new DataTable();
                _dataTable = Connect.GetTable(TPITRMod1.strsql);
                var loopTo1 = _dataTable.Rows.Count - 1;
                for (int k = 0; k <= loopTo1; k++)
                {
                    if (Operators.ConditionalCompareObjectEqual(_dataTable.Rows[k]["PaymentType"], "140B(1)", false))
                    {
                        // Same growth rule as the return grid: one blank row is always kept after
                        // the last payment written.
                        if (val148P >= sprITRUTxPayment_Sheet1.RowCount - 1)
                        {
                            var powerTemp1 = sprITRUTxPayment_Sheet1;
                            var withBlock2 = powerTemp1;
                            withBlock2.RowCount = checked(withBlock2.RowCount + 1);
                            sprITRUTxPayment_Sheet1 = powerTemp1;
                        }

                        sprITRUTxPayment_Sheet1.Cells[val148P, 0].Text = _dataTable.Rows[k]["Bsrcode"].ToString();
                        sprITRUTxPayment_Sheet1.Cells[val148P, 1].Text = _dataTable.Rows[k]["Paymdate"].ToString();
                        sprITRUTxPayment_Sheet1.Cells[val148P, 2].Text = _dataTable.Rows[k]["Challanno"].ToString();
                        sprITRUTxPayment_Sheet1.Cells[val148P, 3].Text = _dataTable.Rows[k]["Amt"].ToString();
                        // The row counter is a short, so the checked add throws once a grid would
                        // pass 32767 rows.
                        val148P = checked((short)(val148P + 1));
                    }
                    else
                    {
                        if (val148S >= sprITRUTxPayment2_Sheet1.RowCount - 1)
                        {
                            var powerTemp2 = sprITRUTxPayment2_Sheet1;
                            var withBlock3 = powerTemp2;
                            withBlock3.RowCount = checked(withBlock3.RowCount + 1);
                            sprITRUTxPayment2_Sheet1 = powerTemp2;
                        }

                        sprITRUTxPayment2_Sheet1.Cells[val148S, 0].Text = _dataTable.Rows[k]["Bsrcode"].ToString();
                        sprITRUTxPayment2_Sheet1.Cells[val148S, 1].Text = _dataTable.Rows[k]["Paymdate"].ToString();
                        sprITRUTxPayment2_Sheet1.Cells[val148S, 2].Text = _dataTable.Rows[k]["Challanno"].ToString();
                        sprITRUTxPayment2_Sheet1.Cells[val148S, 3].Text = _dataTable.Rows[k]["Amt"].ToString();
                        val148S = checked((short)(val148S + 1));
                    }
                }

                // Runs both payment grids' change handlers with null sender and args, so whatever
                // they derive from the grid contents reflects the rows just loaded.
                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                // Reads ITRUDep again and writes the same three columns from row 0, so the return
                // grid ends up holding what this last read returns.
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY?.Replace("'", "''") + "'";
                _dataTable = new DataTable();
                _dataTable = Connect.GetTable(TPITRMod1.strsql);
                var loopTo2 = _dataTable.Rows.Count - 1;
                for (int k = 0; k <= loopTo2; k++)
                {
                    if (k >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        var powerTemp3 = sprITRUReturn_Sheet1;
                        var withBlock4 = powerTemp3;
                        withBlock4.RowCount = checked(withBlock4.RowCount + 1);
                        sprITRUReturn_Sheet1 = powerTemp3;
                    }

                    sprITRUReturn_Sheet1.Cells[k, 0].Text = _dataTable.Rows[k]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[k, 1].Text = _dataTable.Rows[k]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[k, 2].Text = _dataTable.Rows[k]["UpdRet"].ToString();
                }
            }
        }
    }
}

/*
 * Recalculates a depreciation grid and fills the updated-return section of the form from stored
 * tables. sprDPM_Change reworks rows of the DPM sheet column by column, may call DPMCalculation,
 * then calls Cal_DEP_DCG. FillITRDueDate and FillITRU each build a query from the shared
 * intAssesseeNo and strAY values, run it through Connect.GetTable, and copy the first matching row
 * into controls. FillITRU also fills the reasons, return and payment grids, then runs the two
 * payment change handlers so their totals match the loaded rows. The remaining handlers split a
 * picked business code, resize grids on focus changes and choose the SQL or MySQL save routine.
 */
using System.Runtime.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;
namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Read by sprDPM_Change to decide whether DPMCalculation runs during a recalculation.
        /// </summary>
        internal virtual CheckBox chkAutoCalculatrDEM { get; set; }

        private void sprDPM_Change(object sender, ChangeEventArgs e)
        {
            double dbl_Eligibilitylimit, dbl_MaxDeductionAllowed;
            // The loop covers data columns 1 to 4 only, so column 0 is never written.
            short i;

            for (i = 1; i <= 4; i++)
            {
                dbl_MaxDeductionAllowed = 0d;
                // Row 2 is the sum of rows 0 and 1; Conversion.Val reads each cell's leading
                // number.
                sprDPM_Sheet1.Cells[2, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value);
                // Row 5 is row 2 plus row 3 minus row 4, floored at zero below; e.g. 150 + 20 -
                // 200 = -30 becomes 0.
                sprDPM_Sheet1.Cells[5, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) < 0d)
                    sprDPM_Sheet1.Cells[5, i].Value = 0;
                // Uses the rows just computed, so it must follow the lines above; with rows 4, 3,
                // 2 of 200, 20, 150 the limit is 30.
                dbl_Eligibilitylimit = Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value);
                // If row 6 minus row 7 is negative, row 8 is 0; otherwise a positive limit is
                // taken off that difference. With row 6 = 80, row 7 = 10 and limit 30, row 8
                // becomes 70 - 30 = 40.
                sprDPM_Sheet1.Cells[8, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) < 0d, 0, dbl_Eligibilitylimit > 0d ? Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) - dbl_Eligibilitylimit : Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value)));
                // A positive row 8 becomes the allowed deduction; otherwise row 8 is zeroed and
                // the allowed amount is row 7 minus row 6, e.g. 30 - 10 = 20.
                if (Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) > 0d)
                {
                    dbl_MaxDeductionAllowed = Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[8, i].Value = 0;
                    dbl_MaxDeductionAllowed = Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value);
                }

                // Runs for the active column, not for i, and before rows 14 and 16 are recomputed
                // in this pass.
                if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                // Row 14 totals rows 9 to 13, and row 16 is that total less row 15.
                sprDPM_Sheet1.Cells[14, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, i].Value);
                sprDPM_Sheet1.Cells[16, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, i].Value);

                // A non-zero row 19 forces row 20 to 0; otherwise row 20 is floored at zero and
                // depends on whether row 8 ended at 0.
                if (Conversion.Val(sprDPM_Sheet1.Cells[19, i].Value) == 0d)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) == 0d)
                    {
                        // Row 8 is 0 here, so the allowed amount from row 7 minus row 6 is taken
                        // off; with row 5 = 100, allowed 20 and row 14 = 30, row 20 is 50.
                        sprDPM_Sheet1.Cells[20, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - dbl_MaxDeductionAllowed - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) < 0d, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - dbl_MaxDeductionAllowed - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value)));
                    }
                    else
                    {
                        // Row 8 is added back instead; with row 5 = 0, row 8 = 40 and row 14 = 25,
                        // row 20 is 15.
                        sprDPM_Sheet1.Cells[20, i].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) < 0d, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value)));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[20, i].Value = 0;
                }
            }
            // Runs once after all four columns are recomputed, so it sees the final row values.
            Cal_DEP_DCG();
        }

        private void FillITRDueDate()
        {

            // Only the first returned row is used, even if several match.
            strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' ;";
            var dt = new DataTable();

            dt = Connect.GetTable(strsql);
            if (dt.Rows.Count >= 1)
            {
                // A DueDate that is not a valid date leaves the combo text unchanged.
                if (Information.IsDate(dt.Rows[0]["DueDate"].ToString()))
                {
                    // A stored date equal to this fixed literal is shown as the other fixed
                    // literal; any other valid date is shown as stored. Conversions.ToDate parses
                    // both with the current culture.
                    if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("15/11/2024")) == 0)
                    {
                        cboITRDueDate.Text = "31/10/2024";
                    }
                    else
                    {
                        cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
                    }
                }
            }
        }
        /// <summary>
        /// Nothing happens unless an ITRU row exists for this assessee and year; every later query
        /// and grid fill sits inside that check.
        /// </summary>
        private void FillITRU()
        {

            short sprRow = 0;
            short ITRURow = 0;
            strsql = "Select * from ITRU where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + strAY + "'";
            int i;
            DataTable dt = Connect.GetTable(strsql);
            if (dt.Rows.Count > 0)
            {
                // Marks the form as filled from saved data.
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
                cboITRUfill139.Text = dt.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = dt.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = dt.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = dt.Rows[0]["Updretu"].ToString();
                // Numeric fields pass through Conversion.Val, so blank or non-numeric text shows
                // as 0.
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incsal"].ToString()));
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inchp"].ToString()));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["IncBp"].ToString()));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inccg"].ToString()));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incothe"].ToString()));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TotaddInc"].ToString()));
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Totinc"].ToString()));
                // Taken from the form's own balance total income box, not from the saved row.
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
                // Setting the count to 0 then 5 clears earlier values and leaves five empty rows.
                sprITRUReasons_Sheet1.RowCount = 0;
                sprITRUReasons_Sheet1.RowCount = 5;
                i = 0;
                // Each flag stored as "True" writes its reason code into the next free row, in
                // this fixed order; with only the second and fifth flags set, rows 0 and 1 get 2
                // and 5. DBNull gives "", so it is skipped.
                if ((dt.Rows[0]["Retpreviously"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
                    i += 1;
                }

                if ((dt.Rows[0]["IncnotRep"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
                    i += 1;
                }

                if ((dt.Rows[0]["wrongHeadInc"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
                    i += 1;
                }

                if ((dt.Rows[0]["Reducarfwd"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
                    i += 1;
                }

                if ((dt.Rows[0]["ReduunabsDepr"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
                    i += 1;
                }

                if ((dt.Rows[0]["RedTaxcredit"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
                    i += 1;
                }

                if ((dt.Rows[0]["wrongRateTax"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
                    i += 1;
                }

                // "OTH" comes before codes 8 and 9 in the packing order.
                if ((dt.Rows[0]["OtherRate"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
                    i += 1;
                }

                if ((dt.Rows[0]["chkLossNotReported"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 8;
                    i += 1;
                }

                if ((dt.Rows[0]["Chk148"].ToString() ?? "") == "True")
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 9;
                    i += 1;
                }

                mskDate148.Text = dt.Rows[0]["MskDate148"].ToString();
                txtDINNo.Text = dt.Rows[0]["txtDIN148"].ToString();
                // The stored interest is added to whatever the box already holds rather than
                // replacing it.
                if (Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()) > 0d)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()));
                }

                strsql = "Select * from ITRUDep where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(strsql);
                var loopTo = dt.Rows.Count - 1;
                // When the index reaches the grid's last row, one row is added, so a spare row
                // stays at the bottom; with 3 rows, i = 2 grows it to 4.
                for (i = 0; i <= loopTo; i++)
                {
                    if (i >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
                    }

                    sprITRUReturn_Sheet1.Cells[i, 0].Text = Conversions.ToString(dt.Rows[i]["DepYear"]);
                    sprITRUReturn_Sheet1.Cells[i, 1].Text = Conversions.ToString(dt.Rows[i]["RevRet"]);
                    sprITRUReturn_Sheet1.Cells[i, 2].Text = Conversions.ToString(dt.Rows[i]["UpdRet"]);
                }

                strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(strsql);
                var loopTo1 = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    // Binary comparison, so only the exact text "140B(1)" goes to the first
                    // payment grid; every other type goes to the second. Each grid has its own row
                    // counter, so both fill from row 0 without gaps.
                    if (Operators.ConditionalCompareObjectEqual(dt.Rows[i]["PaymentType"], "140B(1)", false))
                    {
                        // Same spare-row growth as the return grid: a row is added once the
                        // counter reaches the last row.
                        if (sprRow >= sprITRUTxPayment_Sheet1.RowCount - 1)
                            sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
                        sprITRUTxPayment_Sheet1.Cells[sprRow, 0].Text = Conversions.ToString(dt.Rows[i]["Bsrcode"]);
                        sprITRUTxPayment_Sheet1.Cells[sprRow, 1].Text = Conversions.ToString(dt.Rows[i]["Paymdate"]);
                        sprITRUTxPayment_Sheet1.Cells[sprRow, 2].Text = Conversions.ToString(dt.Rows[i]["Challanno"]);
                        sprITRUTxPayment_Sheet1.Cells[sprRow, 3].Text = Conversions.ToString(dt.Rows[i]["Amt"]);
                        sprRow = (short)(sprRow + 1);
                    }
                    else
                    {
                        if (ITRURow >= sprITRUTxPayment2_Sheet1.RowCount - 1)
                            sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
                        sprITRUTxPayment2_Sheet1.Cells[ITRURow, 0].Text = Conversions.ToString(dt.Rows[i]["Bsrcode"]);
                        sprITRUTxPayment2_Sheet1.Cells[ITRURow, 1].Text = Conversions.ToString(dt.Rows[i]["Paymdate"]);
                        sprITRUTxPayment2_Sheet1.Cells[ITRURow, 2].Text = Conversions.ToString(dt.Rows[i]["Challanno"]);
                        sprITRUTxPayment2_Sheet1.Cells[ITRURow, 3].Text = Conversions.ToString(dt.Rows[i]["Amt"]);
                        ITRURow = (short)(ITRURow + 1);
                    }
                }

                // The handlers are called directly with null sender and args after both grids are
                // filled, so they must not read those arguments.
                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                strsql = "Select * from ITRUDep where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(strsql);
                var loopTo2 = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    if (i >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
                    }

                    sprITRUReturn_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[i, 1].Text = dt.Rows[i]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[i, 2].Text = dt.Rows[i]["UpdRet"].ToString();
                }
            }
        }

        private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Code;
            // Picked items are "|"-separated text; part 2 goes to column 0 and part 1 to column 1,
            // e.g. "A | B | C" gives "C" and "B". Text without "|" is left as typed.
            Code = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (Code.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Code, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Code, "|")[1]);
            }
        }

        /// <summary>
        /// Passes the grid to MaximiseSpread when it gets focus; the Leave handler passes it to
        /// MinimisedSprad.
        /// </summary>
        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        /// <summary>
        /// Same pairing for the deduction grid: MaximiseSpread on entry, MinimisedSprad on leave.
        /// </summary>
        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprDeduction);
        }

        /// <summary>
        /// Routes on the module-level blnIsMySql flag: false runs SaveITRDetailsSQL, true runs
        /// SaveITRDetailsMySQL.
        /// </summary>
        private void SaveITRDetails(string strSave)
        {
            if (!TPITRMod1.blnIsMySql)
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

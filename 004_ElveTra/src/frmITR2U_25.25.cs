/*
 * Loads the saved updated-return data for one assessee and assessment year into this form's text
 * boxes and FarPoint grids. Each method builds a query from TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY, stores it in the shared TPITRMod1.strsql, fetches a DataTable through
 * Connect.GetTable, and copies the columns into controls, adding grid rows as it goes. After a
 * grid is filled, its Change handler is called with null sender and arguments so that totals based
 * on that grid are recalculated. Both globals must be set before any of these methods runs.
 * FillITRU also reads txtBalanceTotalIncome, so that box must already hold its computed value.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the updated-return section only when an ITRU row exists for the assessee and year,
        /// and reads only the first row. With no row, every control keeps its current content and
        /// the dependent tables are not queried.
        /// </summary>
        private void FillITRU()
        {
            // AssesseeNo is placed unquoted here and AY is quoted. The deduction queries further
            // down quote both.
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            System.Data.DataTable dtbl = Connect.GetTable(TPITRMod1.strsql);
            short i_140BRow;
            // i_140B2Row starts at zero because only the non-140B(1) payment branch advances it.
            // i_140BRow is reset before each use, since it serves first as the reason-row counter
            // and then as the 140B(1) payment-row counter.
            short i_140B2Row = 0;
            int i;
            if (dtbl.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";

                cboITRUITRType.Text = dtbl.Rows[0]["Revretu"].ToString();         //Type of Return
                mskITRUpan.Text = dtbl.Rows[0]["Pan"].ToString();                 //PAN
                txtITRUAssesseeName.Text = dtbl.Rows[0]["AssName"].ToString();    //Name of Assesse
                txtITRUAdhaarNo.Text = dtbl.Rows[0]["AdhaarNo"].ToString();       //Aadhaar No
                txtITRUAdhaarId.Text = dtbl.Rows[0]["AadharId"].ToString();       //Aadhaar ref. No

                cboITRUField139.Text = dtbl.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = dtbl.Rows[0]["PreFiledRet"].ToString();          //Assessement Year

                txtITRUAck.Text = dtbl.Rows[0]["Ackno"].ToString();               //Ack No 
                mskITRUDate.Text = dtbl.Rows[0]["OriginalDate"].ToString();       //Date 

                // The acknowledgement number and original filing date are also copied into the
                // receipt-number and return-date boxes, so both pairs show the same values for the
                // previously filed return.
                txtReceiptNo.Text = txtITRUAck.Text;
                mskRetDate.Text = mskITRUDate.Text;

                cboITRUfill139.Text = dtbl.Rows[0]["secthprov"].ToString();             //Original fld in Sec 
                cboITRUpdatingInc.Text = dtbl.Rows[0]["Itr"].ToString();      //fld updted Or Not
                cboITRUTaxcredit.Text = dtbl.Rows[0]["Taxcre"].ToString();      //Online Taxcredit StatementD
                cboITRUTaxReturn.Text = dtbl.Rows[0]["Updretu"].ToString();     //Return Type
                // Conversion.Val reads the leading numeric part of the text, and an empty or
                // non-numeric value gives 0. The box therefore shows "0" rather than a blank, and
                // "1500abc" would show "1500".
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Incsal"].ToString()));                //Income Under Salary Head
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Inchp"].ToString()));;                  //Income Under House Property Head 
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["IncBp"].ToString()));;                  //Income Under Business/Profession Head
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Inccg"].ToString()));;;                  //Income Under Capital Gains Head
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Incothe"].ToString()));;                //Income Under Other Source Head
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["TotaddInc"].ToString()));;          //Total Income High Rate(a+b+c+d+e+f)
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Totinc"].ToString()));;
                // This value does not come from the database. It is taken from the balance total
                // income already computed on the form, so the current figure is shown beside the
                // saved ones.
                txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Amtpay"].ToString()));;           //(4) Amount Payable
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Amtref"].ToString()));                     //(5) Amount Refundable
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Amtvalidret"].ToString()));                    //(4) (a) Amount Payable on Last Valid Retn
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Refuclaime"].ToString()));                     //(8) Refund Claimed
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Totrefissue"].ToString()));                    //(9) Refund Issued
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Retofinc"].ToString()));                              //Regular under 234F
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Regasstax"].ToString()));                        //Regular under Sec
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Refuissue"].ToString()));             //Further Refound Issue
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Refunotissue"].ToString()));        //Further Refound Not Issue
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Addinc"].ToString()));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Netmt"].ToString()));                          //Net Payable
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Taxpaid"].ToString()));
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(dtbl.Rows[0]["Relief89"].ToString()));

                // Setting RowCount to 0 and then to 5 removes any reasons left from an earlier
                // load and leaves five empty rows to refill.
                sprITRUReasons_Sheet1.RowCount = 0;
                sprITRUReasons_Sheet1.RowCount = 5;
                i_140BRow = 0;

                // Each reason flag is compared with "True" using a case-sensitive binary
                // comparison. Set flags are packed into consecutive rows, so a flag's row is the
                // number of flags already found. For example, if only IncnotRep and wrongRateTax
                // are true, row 0 gets 2 and row 1 gets 7.
                if (Operators.CompareString(dtbl.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 1;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 2;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 3;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 4;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 5;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 6;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = 7;
                    i_140BRow = checked((short)(i_140BRow + 1));
                }
                if (Operators.CompareString(dtbl.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
                {
                    // The OtherRate reason is written as the code "OTH" rather than a number,
                    // unlike the seven codes above it.
                    sprITRUReasons_Sheet1.Cells[i_140BRow, 0].Value = "OTH";
                    i_140BRow = checked((short)(i_140BRow + 1));
                }

                // A positive 234B interest amount is added to whatever txtInt234B already holds
                // instead of replacing it. For example, a box showing 1200 and a column value of
                // 300 give 1500. A zero or negative amount leaves the box unchanged.
                if (Conversion.Val(dtbl.Rows[0]["IntUS234B"].ToString()) > 0D)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dtbl.Rows[0]["IntUS234B"].ToString()));
                }

                // Each ITRUDep row fills one row of sprITRUReturn, with the year in column 0, the
                // revised-return value in column 1 and the updated-return value in column 2.
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtbl = new System.Data.DataTable();
                dtbl = Connect.GetTable(TPITRMod1.strsql);

                for (i = 0; i <= dtbl.Rows.Count - 1; i++)
                {
                    // A row is added when the index reaches RowCount - 1, so one empty row always
                    // stays below the data. Starting from RowCount 1, loading two rows grows the
                    // grid to 3: i=0 makes it 2, and i=1 makes it 3.
                    if (i >= checked(sprITRUReturn_Sheet1.RowCount - 1))
                        sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
                    sprITRUReturn_Sheet1.Cells[i, 0].Text = Conversions.ToString(dtbl.Rows[i]["DepYear"]);
                    sprITRUReturn_Sheet1.Cells[i, 1].Text = Conversions.ToString(dtbl.Rows[i]["RevRet"]);
                    sprITRUReturn_Sheet1.Cells[i, 2].Text = Conversions.ToString(dtbl.Rows[i]["UpdRet"]);
                }

                // The tax-payment rows are split between two grids. Rows whose PaymentType equals
                // "140B(1)" go to sprITRUTxPayment, and rows with any other value go to
                // sprITRUTxPayment2. Each grid keeps its own row counter, so both grids fill from
                // row 0 without gaps.
                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtbl = new System.Data.DataTable();
                dtbl = Connect.GetTable(TPITRMod1.strsql);

                i_140BRow = 0;
                for (i = 0; i <= dtbl.Rows.Count - 1; i++)
                {
                    // ConditionalCompareObjectEqual compares the column object with the string
                    // using binary comparison. A different case or extra spacing therefore sends
                    // the row to the second grid.
                    if (Operators.ConditionalCompareObjectEqual(dtbl.Rows[i]["PaymentType"], "140B(1)", false))
                    {
                        // This uses the same grow-before-last-row rule as the return grid, so each
                        // payment grid keeps one blank row after the loaded challans.
                        if (i_140BRow >= checked(sprITRUTxPayment_Sheet1.RowCount - 1))
                            sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
                        sprITRUTxPayment_Sheet1.Cells[i_140BRow, 0].Text = Conversions.ToString(dtbl.Rows[i]["Bsrcode"]);
                        sprITRUTxPayment_Sheet1.Cells[i_140BRow, 1].Text = Conversions.ToString(dtbl.Rows[i]["Paymdate"]);
                        sprITRUTxPayment_Sheet1.Cells[i_140BRow, 2].Text = Conversions.ToString(dtbl.Rows[i]["Challanno"]);
                        sprITRUTxPayment_Sheet1.Cells[i_140BRow, 3].Text = Conversions.ToString(dtbl.Rows[i]["Amt"]);
                        i_140BRow = checked((short)(i_140BRow + 1));
                    }
                    else
                    {
                        if (i_140B2Row >= checked(sprITRUTxPayment2_Sheet1.RowCount - 1))
                            sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
                        sprITRUTxPayment2_Sheet1.Cells[i_140B2Row, 0].Text = Conversions.ToString(dtbl.Rows[i]["Bsrcode"]);
                        sprITRUTxPayment2_Sheet1.Cells[i_140B2Row, 1].Text = Conversions.ToString(dtbl.Rows[i]["Paymdate"]);
                        sprITRUTxPayment2_Sheet1.Cells[i_140B2Row, 2].Text = Conversions.ToString(dtbl.Rows[i]["Challanno"]);
                        sprITRUTxPayment2_Sheet1.Cells[i_140B2Row, 3].Text = Conversions.ToString(dtbl.Rows[i]["Amt"]);
                        i_140B2Row = checked((short)(i_140B2Row + 1));
                    }
                }
                // Both Change handlers run only after every payment row is placed, so totals are
                // computed over the complete grids. They are called with null arguments, so they
                // must not depend on the sender or event data.
                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtbl = new System.Data.DataTable();
                dtbl = Connect.GetTable(TPITRMod1.strsql);

                int loopTo = dtbl.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    if (i >= checked(sprITRUReturn_Sheet1.RowCount - 1))
                        sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
                    sprITRUReturn_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[i, 1].Text = dtbl.Rows[i]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[i, 2].Text = dtbl.Rows[i]["UpdRet"].ToString();
                }
            }
        }

        /// <summary>
        /// Loads the education and housing loan interest details for sections 80E, 80EE, 80EEA and
        /// 80EEB from Deduction80EDetails. Each section is filled the same way into its own grid,
        /// followed by that grid's Change handler. The 80EEA block also adds up the property stamp
        /// values.
        /// </summary>
        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            TPITRMod1.strsql ="select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo
                + "'  and AY='" + TPITRMod1.strAY + "' and Section='80E'";
            System.Data.DataTable dtbl = Connect.GetTable(TPITRMod1.strsql);

            // The row count minus one is converted to short inside checked. For an empty table
            // this gives -1, so the loop does not run and the grid is left as it was before the
            // handler call.
            for (short i = 0; i <= checked((short)(dtbl.Rows.Count - 1)); i = checked((short)(i + 1)))
            {
                if (i >= checked(sprInt80E_Sheet1.RowCount - 1))
                    sprInt80E_Sheet1.RowCount = checked(sprInt80E_Sheet1.RowCount + 1);
                // Columns 0 and 3 are set through Text, while the others are set through Value.
                // The outstanding amount in column 5 is stored as a number from Val, and the
                // remaining columns are stored as strings.
                sprInt80E_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80E_Sheet1.Cells[i, 1].Value = dtbl.Rows[i]["BankName"].ToString();
                sprInt80E_Sheet1.Cells[i, 2].Value = dtbl.Rows[i]["LoanACNo"].ToString();
                sprInt80E_Sheet1.Cells[i, 3].Text = dtbl.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80E_Sheet1.Cells[i, 4].Value = dtbl.Rows[i]["LoanTotAmt"].ToString();
                sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(dtbl.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80E_Sheet1.Cells[i, 6].Value = dtbl.Rows[i]["LoanIntAmt"].ToString();
            }

            // Recalculates totals based on the 80E grid after it is loaded, and before the table
            // variable is reused for 80EE.
            sprInt80E_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo
                + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EE'";
            // dtbl is replaced with the 80EE result. The 80E rows are no longer needed because
            // they have already been copied into sprInt80E.
            dtbl = Connect.GetTable(TPITRMod1.strsql);
            for (short i = 0; i <= checked((short)(dtbl.Rows.Count - 1)); i = checked((short)(i + 1)))
            {
                if (i >= checked(sprInt80EE_Sheet1.RowCount - 1))
                    sprInt80EE_Sheet1.RowCount = checked(sprInt80EE_Sheet1.RowCount + 1);
                sprInt80EE_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EE_Sheet1.Cells[i, 1].Value = dtbl.Rows[i]["BankName"].ToString();
                sprInt80EE_Sheet1.Cells[i, 2].Value = dtbl.Rows[i]["LoanACNo"].ToString();
                sprInt80EE_Sheet1.Cells[i, 3].Text = dtbl.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EE_Sheet1.Cells[i, 4].Value = dtbl.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(dtbl.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EE_Sheet1.Cells[i, 6].Value = dtbl.Rows[i]["LoanIntAmt"].ToString();
            }
            sprInt80EE_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo
                + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEA'";
            dtbl = Connect.GetTable(TPITRMod1.strsql);
            // The stamp-value box is cleared first and then accumulates across the 80EEA rows.
            // Rows with 2500000 and 500000 give "3000000". When there are no 80EEA rows the box
            // stays empty rather than showing 0.
            txt80EEAStampValue.Text = "";
            for (short i = 0; i <= checked((short)(dtbl.Rows.Count - 1)); i = checked((short)(i + 1)))
            {
                if (i >= checked(sprInt80EEA_Sheet1.RowCount - 1))
                    sprInt80EEA_Sheet1.RowCount = checked(sprInt80EEA_Sheet1.RowCount + 1);
                // Val("") is 0, so the first addition works on the cleared box. It also means an
                // empty or non-numeric stamp value adds nothing.
                txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(dtbl.Rows[i]["PropertyStampValue"].ToString()));
                sprInt80EEA_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 1].Value = dtbl.Rows[i]["BankName"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 2].Value = dtbl.Rows[i]["LoanACNo"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 3].Text = dtbl.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 4].Value = dtbl.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(dtbl.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EEA_Sheet1.Cells[i, 6].Value = dtbl.Rows[i]["LoanIntAmt"].ToString();
            }
            // Called after the stamp total is set, so that box already reflects all 80EEA rows
            // when the handler runs.
            sprInt80EEA_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo
                + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEB'";
            dtbl = Connect.GetTable(TPITRMod1.strsql);
            // The 80EEB grid has one more column than the other three: column 7 holds the
            // VehicleRegNo column converted through Val.
            for (short i = 0; i <= checked((short)(dtbl.Rows.Count - 1)); i = checked((short)(i + 1)))
            {
                if (i >= checked(sprInt80EEB_Sheet1.RowCount - 1))
                    sprInt80EEB_Sheet1.RowCount = checked(sprInt80EEB_Sheet1.RowCount + 1);
                sprInt80EEB_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 1].Value = dtbl.Rows[i]["BankName"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 2].Value = dtbl.Rows[i]["LoanACNo"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 3].Text = dtbl.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 4].Value = dtbl.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(dtbl.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EEB_Sheet1.Cells[i, 6].Value = dtbl.Rows[i]["LoanIntAmt"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 7].Value = Conversion.Val(dtbl.Rows[i]["VehicleRegNo"].ToString());

            }
            // Recalculates totals based on the 80EEB grid. This is the last grid loaded by this
            // method.
            sprInt80EEB_Change(null, null);
        }

        /// <summary>
        /// Reloads the 80C investment grid from Investment80CCE and skips rows that belong to
        /// 80CCD(1) or 80CCC. Any exception is caught, logged under this procedure name and then
        /// reported, so a failed load does not propagate to the caller.
        /// </summary>
        private void Fill80CCEDetails()
        {
            try
            {

                System.Data.DataTable dtbl = new System.Data.DataTable();
                string strarray = "";
                // ClearRange with dataOnly true clears every existing cell's data but keeps the
                // row count. Rows from an earlier load therefore do not remain under the new data.
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);

                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo
                    + "'  and AY='" + TPITRMod1.strAY + "'";
                dtbl = Connect.GetTable(TPITRMod1.strsql);

                short i_80CCRow = 0;
                //Fill values
                for (int i = 0; i <= checked(dtbl.Rows.Count - 1); i = checked(i + 1))
                {
                    strarray = dtbl.Rows[i]["InvestmentDesc"].ToString();
                    // A row is kept only when its description contains neither "80CCD(1)" nor
                    // "80CCC" anywhere as a substring. For example, "80CCD(1B)" is kept, because
                    // it does not contain the exact text "80CCD(1)".
                    if (!strarray.Contains("80CCD(1)") & !strarray.Contains("80CCC"))
                    {
                        // i_80CCRow counts only the kept rows, so skipped descriptions leave no
                        // gaps in the grid. The grid grows before its last row, leaving one spare
                        // row.
                        if (i_80CCRow >= checked(spr80CDetails_Sheet1.RowCount - 1))
                            spr80CDetails_Sheet1.RowCount = checked(spr80CDetails_Sheet1.RowCount + 1);
                        // The amount is stored as its string form rather than a parsed number.
                        spr80CDetails_Sheet1.Cells[i_80CCRow, 0].Value = dtbl.Rows[i]["InvestmentAmt"].ToString(); ;

                        spr80CDetails_Sheet1.Cells[i_80CCRow, 1].Text = dtbl.Rows[i]["InvestmentOthInfo"].ToString();
                        i_80CCRow = checked((short)(i_80CCRow + 1));
                    }
                }

                // Runs only if loading succeeded. An exception thrown earlier skips the
                // recalculation and goes to the catch block.
                spr80CDetails_Change(null, null);
            }
            catch (Exception ex)
            {
                // The procedure name is held in a local variable because LogError takes it by ref.
                string strProcName = "frmITR-2_25 - Fill80CCEDetails()";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }

        /// <summary>
        /// Loads the house-property interest-on-borrowed-capital rows from HPIntBorrowCap into
        /// sprHPInterest, one grid row per table row. Amounts are normalized through Val, and the
        /// sanction date is copied only when it parses as a date.
        /// </summary>
        private void FillHPInterestonBorrowedcapital()
        {
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

            System.Data.DataTable dtbl = Connect.GetTable(TPITRMod1.strsql);

            if (dtbl.Rows.Count > 0)

            {
                for (short i = 0; i <= checked((short)(dtbl.Rows.Count - 1)); i = checked((short)(i + 1)))
                {

                    // This grid grows only when the index reaches RowCount, unlike the other grids
                    // here. No spare blank row is added, and existing rows are reused first.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                        sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
                    sprHPInterest_Sheet1.Cells[i, 0].Text = dtbl.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = dtbl.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = dtbl.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = dtbl.Rows[i]["LoanACNo"].ToString();
                    // A sanction date that Information.IsDate cannot parse, including an empty
                    // one, is not written. The cell keeps whatever it held before.
                    if (Information.IsDate(dtbl.Rows[i]["LoanSanctionDate"].ToString()))
                    {
                        sprHPInterest_Sheet1.Cells[i, 4].Text = dtbl.Rows[i]["LoanSanctionDate"].ToString();
                    }
                    // Val turns empty or non-numeric amounts into "0", so the three amount columns
                    // always hold numeric text.
                    sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(dtbl.Rows[i]["LoanTotAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dtbl.Rows[i]["LoanOutStandingAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(dtbl.Rows[i]["IntAmt"].ToString()));
                }
            }

            // This call sits outside the row-count check, so the HP interest totals are
            // recalculated even when no rows were found.
            sprHPInterest_Change(null, null);
        }
    }
}

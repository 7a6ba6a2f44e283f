/*
 * Loads the current assessee's saved loan-interest deductions, 80C-type investments and
 * house-property borrowing interest for the assessment year from the database into the form's
 * spread grids. Each fill method builds a query in the shared TPITRMod1.strsql from
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, then fetches a DataTable through Connect.GetTable.
 * It copies the rows cell by cell into a sheet, adding rows as needed, and ends by calling that
 * grid's Change handler with null arguments so the grid's follow-up logic runs. The assessee
 * number and year must be set before any of these methods is called.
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
    public partial class frmITR2_25 : Form
    {
        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            // The same Deduction80EDetails table is queried four times, once per Section value,
            // and each result fills its own grid.
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80E'";
            DataTable Details = Connect.GetTable(TPITRMod1.strsql);
            // In a checked block, the short casts and increments throw OverflowException instead
            // of wrapping if a table holds more rows than a short can index.
            checked
            {
                // On an empty result LastRow is -1, so the loop is skipped, the grid is left as it
                // was and the Change handler still runs.
                short LastRow = (short)(Details.Rows.Count - 1);
                for (short i = 0; i <= LastRow; i++)
                {
                    // A row is added when the index reaches the last existing row, which keeps one
                    // blank row below the data. For example, with RowCount 3, writing record 2
                    // raises RowCount to 4 and leaves row 3 empty.
                    if (i >= sprInt80E_Sheet1.RowCount - 1)
                        sprInt80E_Sheet1.RowCount += 1;
                    sprInt80E_Sheet1.Cells[i, 0].Text = Details.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80E_Sheet1.Cells[i, 1].Value = Details.Rows[i]["BankName"].ToString();
                    sprInt80E_Sheet1.Cells[i, 2].Value = Details.Rows[i]["LoanACNo"].ToString();
                    sprInt80E_Sheet1.Cells[i, 3].Text = Details.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80E_Sheet1.Cells[i, 4].Value = Details.Rows[i]["LoanTotAmt"].ToString();
                    // Only the outstanding amount goes through Val and is stored as a number, and
                    // a non-numeric value becomes 0. The other amounts are stored as their raw
                    // text.
                    sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(Details.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80E_Sheet1.Cells[i, 6].Value = Details.Rows[i]["LoanIntAmt"].ToString();
                }

                // Null sender and args are passed, so the handler must not depend on them.
                sprInt80E_Change(RuntimeHelpers.GetObjectValue(null), null);
                TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EE'";
                Details = Connect.GetTable(TPITRMod1.strsql);
                LastRow = (short)(Details.Rows.Count - 1);
                for (short i = 0; i <= LastRow; i++)
                {
                    if (i >= sprInt80EE_Sheet1.RowCount - 1)
                        sprInt80EE_Sheet1.RowCount += 1;
                    sprInt80EE_Sheet1.Cells[i, 0].Text = Details.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 1].Value = Details.Rows[i]["BankName"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 2].Value = Details.Rows[i]["LoanACNo"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 3].Text = Details.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 4].Value = Details.Rows[i]["LoanTotAmt"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(Details.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[i, 6].Value = Details.Rows[i]["LoanIntAmt"].ToString();
                }
                    
                sprInt80EE_Change(RuntimeHelpers.GetObjectValue(null), null);

                TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEA'";
                Details = Connect.GetTable(TPITRMod1.strsql);
                // The stamp value is cleared first so that the loop below sums only this year's
                // 80EEA rows.
                txt80EEAStampValue.Text = "";
                LastRow = (short)(Details.Rows.Count - 1);
                for (short i = 0; i <= LastRow; i++)
                {
                    if (i >= sprInt80EEA_Sheet1.RowCount - 1)
                        sprInt80EEA_Sheet1.RowCount += 1;
                    // Running total: the current text is read back with Val and the row's stamp
                    // value is added. Rows of 500000 and 250000 give "750000". With no rows the
                    // box stays empty.
                    txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(Details.Rows[i]["PropertyStampValue"].ToString()));
                    sprInt80EEA_Sheet1.Cells[i, 0].Text = Details.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 1].Value = Details.Rows[i]["BankName"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 2].Value = Details.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 3].Text = Details.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 4].Value = Details.Rows[i]["LoanTotAmt"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(Details.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[i, 6].Value = Details.Rows[i]["LoanIntAmt"].ToString();
                }
                
                sprInt80EEA_Change(RuntimeHelpers.GetObjectValue(null), null);

                TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEB'";
                Details = Connect.GetTable(TPITRMod1.strsql);
                LastRow = (short)(Details.Rows.Count - 1);
                for (short i = 0; i <= LastRow; i++)
                {
                    if (i >= sprInt80EEB_Sheet1.RowCount - 1)
                        sprInt80EEB_Sheet1.RowCount += 1;
                    sprInt80EEB_Sheet1.Cells[i, 0].Text = Details.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 1].Value = Details.Rows[i]["BankName"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 2].Value = Details.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 3].Text = Details.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 4].Value = Details.Rows[i]["LoanTotAmt"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(Details.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 6].Value = Details.Rows[i]["LoanIntAmt"].ToString();
                    // Only the 80EEB grid has an eighth column, which holds the vehicle
                    // registration value passed through Val.
                    sprInt80EEB_Sheet1.Cells[i, 7].Value = Conversion.Val(Details.Rows[i]["VehicleRegNo"].ToString());
                }

                sprInt80EEB_Change(RuntimeHelpers.GetObjectValue(null), null);

            }
        }

        private void Fill80CCEDetails()
        {
            // Resets the Visual Basic error state before the guarded work starts.
            ProjectData.ClearProjectError();
            try
            {
                var oDsToBind = new DataTable();
                var SplitStr = "";
                // The whole sheet's data is cleared (the dataOnly flag is true), so earlier
                // entries do not survive the refill, but the row count is not reduced.
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                oDsToBind = Connect.GetTable(TPITRMod1.strsql);
                short RCount = 0;
                checked
                {
                    int LastIndex = oDsToBind.Rows.Count - 1;
                    for (int i = 0; i <= LastIndex; i++)
                    {
                        SplitStr = oDsToBind.Rows[i]["InvestmentDesc"].ToString();
                        // Descriptions mentioning 80CCD(1) or 80CCC are skipped. RCount advances
                        // only for kept rows, so the grid stays packed. For example, the records
                        // "LIC", "80CCC pension" and "PPF" land in grid rows 0 and 1.
                        if (!(SplitStr.Contains("80CCD(1)") | SplitStr.Contains("80CCC")))
                        {
                            if (RCount >= spr80CDetails_Sheet1.RowCount - 1)
                                spr80CDetails_Sheet1.RowCount += 1;
                            spr80CDetails_Sheet1.Cells[RCount, 0].Value = oDsToBind.Rows[i]["InvestmentAmt"].ToString();
                            spr80CDetails_Sheet1.Cells[RCount, 1].Text = oDsToBind.Rows[i]["InvestmentOthInfo"].ToString();
                            RCount = (short)(RCount + 1);
                        }
                    }

                    // Runs even when no rows were kept, so the grid's dependent logic always sees
                    // the refreshed data.
                    spr80CDetails_Change(null, null);
                }
            }
            catch (Exception ex2)
            {
                // The error is logged under the procedure name and reported, then cleared and not
                // rethrown, so a failure can leave the grid partly filled.
                ProjectData.SetProjectError(ex2);
                var strProcName = "frmITR-2_25 - Fill80CCEDetails()";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


        private void FillHPInterestonBorrowedcapital()
        {
            checked
            {
                // AssesseeNo is compared without quotes here, unlike the other queries, which
                // quote it.
                TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                DataTable oDsToBind = Connect.GetTable(TPITRMod1.strsql);
                // With no records, the filling is skipped and control goes straight to the Change
                // call.
                if (oDsToBind.Rows.Count > 0)
                {
                    short RCount = 0;
                    int LastIndex = oDsToBind.Rows.Count - 1;
                    for (int i = 0; i <= LastIndex; i++)
                    {
                        // This grid grows only when RCount equals RowCount, so no spare blank row
                        // is kept. With RowCount 2, the third record raises it to 3.
                        if (RCount >= sprHPInterest_Sheet1.RowCount)
                        {
                            // Both variables refer to the same sheet, so these lines simply add
                            // one row.
                            SheetView obj = sprHPInterest_Sheet1;
                            SheetView obj2 = obj;
                            obj.RowCount = obj2.RowCount + 1;
                        }

                        sprHPInterest_Sheet1.Cells[RCount, 0].Text = oDsToBind.Rows[i]["HPNo"].ToString();
                        sprHPInterest_Sheet1.Cells[RCount, 1].Text = oDsToBind.Rows[i]["InterestFrom"].ToString();
                        sprHPInterest_Sheet1.Cells[RCount, 2].Text = oDsToBind.Rows[i]["BankName"].ToString();
                        sprHPInterest_Sheet1.Cells[RCount, 3].Text = oDsToBind.Rows[i]["LoanACNo"].ToString();
                        // The sanction date is written only when IsDate accepts it. Otherwise the
                        // cell keeps whatever it held before.
                        if (Information.IsDate(RuntimeHelpers.GetObjectValue(oDsToBind.Rows[i]["LoanSanctionDate"].ToString())))
                            sprHPInterest_Sheet1.Cells[RCount, 4].Text = oDsToBind.Rows[i]["LoanSanctionDate"].ToString();
                        // Amounts go through Val and back to text, so a blank or non-numeric value
                        // shows as "0".
                        sprHPInterest_Sheet1.Cells[RCount, 5].Text = Conversions.ToString(Conversion.Val(oDsToBind.Rows[i]["LoanTotAmt"].ToString()));
                        sprHPInterest_Sheet1.Cells[RCount, 6].Text = Conversions.ToString(Conversion.Val(oDsToBind.Rows[i]["LoanOutStandingAmt"].ToString()));
                        sprHPInterest_Sheet1.Cells[RCount, 7].Text = Conversions.ToString(Conversion.Val(oDsToBind.Rows[i]["IntAmt"].ToString()));
                        RCount = (short)(RCount + 1);
                    }
                }

                // Called whether or not any records were loaded.
                sprHPInterest_Change(null, null);
            }
        }
    }
}

/*
 * Keeps two derived totals on a tax-return form in step with their input boxes and loads
 * house-property loan interest rows into a grid. Each tax-paid box rebuilds the total of all four
 * on every text change, and the cess box rebuilds gross tax liability. The loader reads rows for
 * the current assessee and year from shared module state, grows the grid as needed, then runs the
 * grid's change handler.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val reads the leading number and gives 0 for blank or non-numeric text,
            // so "1500", "", "200abc" and "50" total 1750.
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text ) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            // Blank boxes count as 0 here too, so liability updates before the other two boxes are
            // filled.
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
          
        }

        private void FillHPInterestonBorrowedcapital()
        {
            // Single quotes in the year are doubled for the SQL literal, while the assessee number
            // is an integer and is put in as is.
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            DataTable dtb = Connect.GetTable(TPITRMod1.strsql);
            if (dtb.Rows.Count > 0)
            {
                for (int i = 0; i <= dtb.Rows.Count - 1; i++)
                {

                    // A row is added only when the table outruns the sheet, and rows beyond the
                    // table keep their old contents.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                    {
                        sprHPInterest_Sheet1.RowCount += 1;
                    }

                    sprHPInterest_Sheet1.Cells[i, 0].Text = dtb.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = dtb.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = dtb.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = dtb.Rows[i]["LoanACNo"].ToString();
                    // A value that does not parse as a date is skipped and leaves the cell's
                    // previous text.
                    if (Information.IsDate(dtb.Rows[i]["LoanSanctionDate"].ToString()))
                    {
                        sprHPInterest_Sheet1.Cells[i, 4].Text = dtb.Rows[i]["LoanSanctionDate"].ToString();
                    }
                    // Val turns a null or blank amount into "0".
                    sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(dtb.Rows[i]["LoanTotAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dtb.Rows[i]["LoanOutStandingAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(dtb.Rows[i]["IntAmt"].ToString()));

                }
            }
            // This runs even when no rows were found, so anything derived from the grid is
            // recomputed.
            sprHPInterest_Change(null, null);
        }
    }
}

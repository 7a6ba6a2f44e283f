/*
 * Copies the ScheduleTPSA section of a parsed ITR3 JSON object into this form. The seven summary
 * amounts go into text boxes, and each DtlsTaxesPaid entry fills one row of the payment-details
 * sheet, with columns for BSR code, bank branch, deposit date, challan serial number and amount.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        private void ImportTPSA(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A null ScheduleTPSA leaves every control untouched.
            if (!(ITR3.ScheduleTPSA == null))
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR3.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR3.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR3.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR3.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR3.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR3.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR3.ScheduleTPSA.NetTaxPayable);
                // Resetting the row counter makes the payment list start writing at row 0.
                i = 0;
                if (ITR3.ScheduleTPSA != null && ITR3.ScheduleTPSA.DtlsTaxesPaid != null)
                {
                    foreach (var DtlsTaxesPaid in ITR3.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        // The sheet grows whenever the next row to fill is its last row, so a
                        // blank row always remains below the data. For example, with RowCount 3,
                        // filling row 2 first raises RowCount to 4.
                        if (i >= checked(sprTPSAPaymentDetails_Sheet1.RowCount - 1))
                        {
                            sprTPSAPaymentDetails_Sheet1.RowCount = checked(sprTPSAPaymentDetails_Sheet1.RowCount + 1);
                        }
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = DtlsTaxesPaid.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = DtlsTaxesPaid.BankBranchName;
                        // A missing or unparseable deposit date shows as an empty cell instead of
                        // reaching ToDate, and a valid date is written as day/month/year.
                        if (Information.IsDate(DtlsTaxesPaid.DateDep))
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DtlsTaxesPaid.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                        }
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(DtlsTaxesPaid.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(DtlsTaxesPaid.Amount);
                        i = checked(i + 1);
                    }
                }
            }
        }
    }
}

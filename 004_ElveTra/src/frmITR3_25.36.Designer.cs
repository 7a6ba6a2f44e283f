using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        // Subroutine to Import tax paid details.
        private void ImportTPSA(ref ITR3JSon ITR3)
        {
            if (!ReferenceEquals(ITR3.ScheduleTPSA, null))
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR3.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR3.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR3.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR3.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR3.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR3.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR3.ScheduleTPSA.NetTaxPayable);

                i = 0;

                if (!ReferenceEquals(ITR3.ScheduleTPSA, null) && !ReferenceEquals(ITR3.ScheduleTPSA.DtlsTaxesPaid, null))
                {
                    foreach (var TaxPaidNode in ITR3.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                        {
                            sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                        }

                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = TaxPaidNode.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = TaxPaidNode.BankBranchName;
                        if (Information.IsDate(TaxPaidNode.DateDep))
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxPaidNode.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                        }

                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPaidNode.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(TaxPaidNode.Amount);

                        i += 1;
                    }
                }
            }
        }
    }
}

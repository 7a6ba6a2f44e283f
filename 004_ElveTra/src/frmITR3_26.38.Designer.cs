using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void ImportTPSA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.ScheduleTPSA))
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR3.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR3.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR3.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR3.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR3.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR3.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR3.ScheduleTPSA.NetTaxPayable);
                i = 0;
                if (!Information.IsNothing(ITR3.ScheduleTPSA))
                {
                    if (!Information.IsNothing(ITR3.ScheduleTPSA.DtlsTaxesPaid))
                    {
                        foreach (var DtlsTaxDtl in ITR3.ScheduleTPSA.DtlsTaxesPaid)
                        {
                            if (i >= checked(sprTPSAPaymentDetails_Sheet1.RowCount - 1))
                                sprTPSAPaymentDetails_Sheet1.RowCount = checked(sprTPSAPaymentDetails_Sheet1.RowCount + 1);
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = DtlsTaxDtl.BSRCode;
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = DtlsTaxDtl.BankBranchName;
                            if (Information.IsDate(DtlsTaxDtl.DateDep))
                            {
                                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(DtlsTaxDtl.DateDep), "dd/MM/yyyy");
                            }
                            else
                            {
                                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
                            }

                            sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(DtlsTaxDtl.SrlNoOfChaln);
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(DtlsTaxDtl.Amount);
                            i = checked(i + 1);
                        }
                    }
                }
            }
        }
    }
}

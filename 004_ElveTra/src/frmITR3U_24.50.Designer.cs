#pragma warning disable IDE0079
#pragma warning disable BC42016 // Implicit conversion
#pragma warning disable BC42017 // Implicit conversion
#pragma warning disable BC42018 // Implicit conversion
#pragma warning disable BC42019 // Implicit conversion
#pragma warning disable BC42020 // Implicit conversion
#pragma warning disable BC42021 // Implicit conversion
#pragma warning disable BC42022 // Implicit conversion
#pragma warning disable BC42026 // Implicit conversion
#pragma warning disable BC42036 // Implicit conversion
#pragma warning disable BC42105 // Implicit conversion
#pragma warning disable BC42030
#pragma warning disable BC42032 // Variables are being implicitly typed as Object
#pragma warning disable CS0162
#pragma warning disable CS0121
#pragma warning disable CS0219
#pragma warning disable CS8632
#pragma warning disable CS0168
#pragma warning disable BC30203
#pragma warning disable BC42104 // Variable used before it is assigned
#pragma warning disable BC41919 // For statement will not execute
#pragma warning disable BC42030 // Variable is passed by reference before it has been assigned a value
#pragma warning disable CS8600
#pragma warning disable CS8602
#pragma warning disable CS8601
#pragma warning disable CS8618
#pragma warning disable CS0414
#pragma warning disable CS0169
#pragma warning disable IDE1006 // Disable naming style warnings
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void ImportTPSA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (ITR3.ScheduleTPSA is not null)
            {
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR3.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR3.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR3.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR3.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR3.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR3.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR3.ScheduleTPSA.NetTaxPayable);
                i = 0;
                if (ITR3.ScheduleTPSA is not null && ITR3.ScheduleTPSA.DtlsTaxesPaid is not null)
                {
                    foreach (var DtlsTaxesPaid in ITR3.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                        {
                            sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
                        }

                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = DtlsTaxesPaid.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = DtlsTaxesPaid.BankBranchName;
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
#pragma warning restore CS0108
#pragma warning restore IDE1006
#pragma warning restore BC42016
#pragma warning restore BC42017
#pragma warning restore BC42018
#pragma warning restore BC42019
#pragma warning restore BC42020
#pragma warning restore BC42021
#pragma warning restore BC42022
#pragma warning restore BC42030
#pragma warning restore BC42036
#pragma warning restore BC42105
#pragma warning restore BC42030
#pragma warning restore BC42032
#pragma warning restore CS0162
#pragma warning restore CS0219
#pragma warning restore CS0168
#pragma warning restore CS0414
#pragma warning restore BC30649
#pragma warning restore BC30203
#pragma warning restore CS0169
#pragma warning restore BC42104
#pragma warning restore BC41919
#pragma warning restore BC42104
#pragma warning restore CS8600
#pragma warning restore CS8602
#pragma warning restore CS8601
#pragma warning restore CS8618
#pragma warning restore CS0121
#pragma warning restore CS8632

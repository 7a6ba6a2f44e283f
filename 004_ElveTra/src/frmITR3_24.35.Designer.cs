using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private int i;

        private void Import80DD_80U_80GGC(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            i = 0;
            if (!Information.IsNothing(ITR3.Schedule80DD))
            {
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    var argSpread = spr80DD_Sheet1;
                    var withBlock = argSpread;
                    withBlock.RowCount++;
                }

                spr80DD_Sheet1.Cells[i, 0].Value = ITR3.Schedule80DD.NatureOfDisability;
                if (Conversion.Val(ITR3.Schedule80DD.DeductionAmount) > 0.0)
                {
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80DD.DeductionAmount);
                }

                spr80DD_Sheet1.Cells[i, 2].Value = ITR3.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = ITR3.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = ITR3.Schedule80DD.DependentAadhaar;

                // Form 10 IA Details added 19/04/2024
                if (Information.IsDate(ITR3.Schedule80DD.Form10IAFilingDate))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                }

                spr80DD_Sheet1.Cells[i, 6].Text = ITR3.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = ITR3.Schedule80DD.UDIDNum;

                i = i + 1;
            }

            i = 0;
            if (!Information.IsNothing(ITR3.Schedule80U))
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    var argSpread1 = spr80U_Sheet1;
                    var withBlock1 = argSpread1;
                    withBlock1.RowCount++;
                }

                spr80U_Sheet1.Cells[i, 0].Value = ITR3.Schedule80U.NatureOfDisability;
                if (Conversion.Val(ITR3.Schedule80U.DeductionAmount) > 0.0)
                {
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80U.DeductionAmount);
                }

                // Form 10 IA Details added 19/04/2024
                if (Information.IsDate(ITR3.Schedule80U.Form10IAFilingDate))
                {
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                }

                spr80U_Sheet1.Cells[i, 3].Text = ITR3.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = ITR3.Schedule80U.UDIDNum;
                i = i + 1;
            }

            i = 0;
            if (!Information.IsNothing(ITR3.Schedule80GGC))
            {
                if (!Information.IsNothing(ITR3.Schedule80GGC.Schedule80GGCDetails))
                {
                    foreach (var item in ITR3.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            var argSpread2 = spr80GGC_Sheet1;
                            var withBlock2 = argSpread2;
                            withBlock2.RowCount++;
                        }

                        if (Information.IsDate(item.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DonationDate), "dd/MM/yyyy");
                        }

                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.DonationAmtCash);
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(item.DonationAmtOtherMode);
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.DonationAmt);
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.EligibleDonationAmt);
                        spr80GGC_Sheet1.Cells[i, 5].Text = item.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = item.IFSCCode;
                        i = i + 1;
                    }
                }
            }

            spr80GGC_Change(null, null);
        }
    }
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void GenerateSchedule115TD(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.Schedule115TD = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule115TDJson();
            ITR6.Schedule115TD.FMVTotTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_1.Text)));
            ITR6.Schedule115TD.LessTotLiaTrustInst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_2.Text)));
            ITR6.Schedule115TD.NetValAsst = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_3.Text)));
            ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101 = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4i.Text)));
            ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4ii.Text)));
            ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iii.Text)));
            ITR6.Schedule115TD.FMVTotal = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_4iv.Text)));
            ITR6.Schedule115TD.LiabilityRespectofAsset4Above = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_5.Text)));
            ITR6.Schedule115TD.AccretedIncomeSection115TD = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_6.Text)));
            ITR6.Schedule115TD.AddIncPay115TDMarginalRate = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_7.Text)));
            ITR6.Schedule115TD.InterestPayable115TE = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_8.Text)));
            if (Information.IsDate(txt115TD_9.Text))
                ITR6.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            ITR6.Schedule115TD.AddIncIntstPayb = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_10.Text)));
            ITR6.Schedule115TD.TaxIntstPaid = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_11.Text)));
            ITR6.Schedule115TD.NetPaybleRefble = Convert.ToInt64(Math.Round(Conversion.Val(txt115TD_12.Text)));
            //Section 115TD - Payment detail
            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                for (i = 0; i <= spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var depositofTaxAccIncDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    depositofTaxAccIncDtls.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    depositofTaxAccIncDtls.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                        depositofTaxAccIncDtls.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    depositofTaxAccIncDtls.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    depositofTaxAccIncDtls.Amount = Convert.ToInt64(Math.Round(Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
                    ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(depositofTaxAccIncDtls);
                }
            }
        }

    }
}

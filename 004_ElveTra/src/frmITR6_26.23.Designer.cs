using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;


namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void GenerateSchedule115TD(ref ITR6JSon ITR6)
        {
            ITR6.Schedule115TD = new Schedule115TDJson();
            ITR6.Schedule115TD.FMVTotTrustInst = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_1.Text)));
            ITR6.Schedule115TD.LessTotLiaTrustInst = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_2.Text)));
            ITR6.Schedule115TD.NetValAsst = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_3.Text)));
            ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101 = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_4i.Text)));
            ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn= checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_4ii.Text)));
            ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2= checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_4iii.Text)));
            ITR6.Schedule115TD.FMVTotal = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_4iv.Text)));
            ITR6.Schedule115TD.LiabilityRespectofAsset4Above = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_5.Text)));
            ITR6.Schedule115TD.AccretedIncomeSection115TD = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_6.Text)));
            ITR6.Schedule115TD.AddIncPay115TDMarginalRate = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_7.Text)));

            ITR6.Schedule115TD.InterestPayable115TE = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_8.Text)));

            // Date
            if (Microsoft.VisualBasic.Information.IsDate(txt115TD_9.Text))
            {
                ITR6.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }
            ITR6.Schedule115TD.AddIncIntstPayb = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_10.Text)));
            ITR6.Schedule115TD.TaxIntstPaid = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_11.Text)));
            ITR6.Schedule115TD.NetPaybleRefble= checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt115TD_12.Text)));

            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115TD.DepositofTaxAccInc = new Schedule115TDJson.DepositofTaxAccIncJson();
                ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                for (i = 0; i < (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount); i++)
                {
                    var depositDetail = new Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    depositDetail.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    depositDetail.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Microsoft.VisualBasic.Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                    {
                        depositDetail.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    depositDetail.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    depositDetail.Amount = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value))));
                    ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(depositDetail);
                }
            }
        }


    }
}

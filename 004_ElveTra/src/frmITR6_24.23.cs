/*
 * Builds the Schedule 115TD part of an ITR6 return object from the form's text boxes and from a
 * grid of tax-deposit rows. Each amount box is read with Conversion.Val and rounded to a long, so
 * blank or non-numeric text becomes 0. A date is written as yyyy-MM-dd only when its text parses
 * as a date; otherwise that property is left unset. Deposit rows are added only when the grid has
 * at least one non-empty row.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24
    {
        /// <summary>
        /// Puts a fresh Schedule115TD on the passed object each time, so values from an earlier
        /// call are not kept.
        /// </summary>
        private void GenerateSchedule115TD(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.Schedule115TD = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule115TDJson();
            // Val stops at the first character it cannot parse, so "1,200" gives 1. Math.Round
            // rounds halves to even, so 2.5 gives 2 and 3.5 gives 4.
            ITR6.Schedule115TD.FMVTotTrustInst = (long)Math.Round(Conversion.Val(txt115TD_1.Text));
            ITR6.Schedule115TD.LessTotLiaTrustInst = (long)Math.Round(Conversion.Val(txt115TD_2.Text));
            ITR6.Schedule115TD.NetValAsst = (long)Math.Round(Conversion.Val(txt115TD_3.Text));
            ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101 = (long)Math.Round(Conversion.Val(txt115TD_4i.Text));
            ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn = (long)Math.Round(Conversion.Val(txt115TD_4ii.Text));
            ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2 = (long)Math.Round(Conversion.Val(txt115TD_4iii.Text));
            ITR6.Schedule115TD.FMVTotal = (long)Math.Round(Conversion.Val(txt115TD_4iv.Text));

            ITR6.Schedule115TD.LiabilityRespectofAsset4Above = (long)Math.Round(Conversion.Val(txt115TD_5.Text));
            ITR6.Schedule115TD.AccretedIncomeSection115TD = (long)Math.Round(Conversion.Val(txt115TD_6.Text));
            ITR6.Schedule115TD.AddIncPay115TDMarginalRate = (long)Math.Round(Conversion.Val(txt115TD_7.Text));
            ITR6.Schedule115TD.InterestPayable115TE = (long)Math.Round(Conversion.Val(txt115TD_8.Text));
            if (Information.IsDate(txt115TD_9.Text))
            {
                ITR6.Schedule115TD.SpecifiedDateUs115TD = Conversions.ToDate(txt115TD_9.Text).ToString("yyyy-MM-dd");
            }
            ITR6.Schedule115TD.AddIncIntstPayb = (long)Math.Round(Conversion.Val(txt115TD_10.Text));
            ITR6.Schedule115TD.TaxIntstPaid = (long)Math.Round(Conversion.Val(txt115TD_11.Text));
            ITR6.Schedule115TD.NetPaybleRefble = (long)Math.Round(Conversion.Val(txt115TD_12.Text));

            if (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115TD.DepositofTaxAccInc = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson();
                ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson>();
                // Reads rows 0 through NonEmptyRowCount - 1, so filled rows are expected at the
                // top of the grid. The counter i is a class field, not a local.
                for (i = 0; i <= spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson();
                    DepositofTaxAccIncDtls.BSRCode = spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text;
                    DepositofTaxAccIncDtls.NameBankBranch = spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text))
                    {
                        DepositofTaxAccIncDtls.DateDep = Conversions.ToDate(spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    // Conversions.ToLong throws on blank or non-numeric text, whereas the amount
                    // column falls back to 0.
                    DepositofTaxAccIncDtls.SrlNoOfChaln = Conversions.ToLong(spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text);
                    // The amount comes from the cell's Value rather than its Text. GetObjectValue
                    // passes that value on to Val.
                    DepositofTaxAccIncDtls.Amount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
                    ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Add(DepositofTaxAccIncDtls);
                }
            }
        }
    }
}

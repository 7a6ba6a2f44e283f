/*
 * Copies the disability deduction sheets (80DD, 80U) and the donation sheet (80GGC) from the
 * form's spreadsheet grids into the matching schedule objects of an ITR3 return JSON model. A
 * schedule is built only when its sheet reports non-empty rows. Otherwise the existing property on
 * the model is left untouched. Amounts pass through Conversion.Val, Math.Round and a checked cast
 * to long. Dates are rewritten as yyyy-MM-dd text when the cell parses as a date.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using SHDocVw;
using Newtonsoft.Json;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24
    {
        /// <summary>
        /// ITR3 is passed by ref and changed in place. Each loop reads rows 0 through
        /// NonEmptyRowCount - 1, so the filled rows are expected to start at the top of each sheet.
        /// </summary>
        private void GenerateSchedule80DD_80U_80GGC(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if(spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80DD = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80DDJson();
                int loopTo = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    ITR3.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                    // Val reads the leading number and yields 0 for blank or non-numeric input.
                    // Math.Round uses banker's rounding, so 12.5 becomes 12 and 13.5 becomes 14.
                    // The checked cast throws OverflowException for values outside the long range.
                    ITR3.Schedule80DD.DeductionAmount = checked((long)Math.Round(Conversion.Val(spr80DD_Sheet1.Cells[i, 1].Value)));
                    ITR3.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                    ITR3.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                    ITR3.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                    // The filing date is set only when the cell text is a valid date in the
                    // current culture; for example, a cell read as 5 March 2024 becomes
                    // 2024-03-05. Otherwise the property keeps its earlier value.
                    if (Information.IsDate(spr80DD_Sheet1.Cells[i, 5].Text))
                        ITR3.Schedule80DD.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    ITR3.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                }
            }
            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80U = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80UJson();
                int loopTo1 = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo1; i++)
                {
                    ITR3.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                    ITR3.Schedule80U.DeductionAmount = checked((long)Math.Round(Conversion.Val(spr80U_Sheet1.Cells[i, 1].Value)));
                    // This follows the same date rule as the 80DD sheet, but the date sits in
                    // column 2 because this sheet has no dependent columns.
                    if (Information.IsDate(spr80U_Sheet1.Cells[i, 2].Text))
                        ITR3.Schedule80U.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    ITR3.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                    ITR3.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                }
            }
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGC = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGCJson();
                // A new list is created so that each donation row becomes its own entry, added in
                // sheet order.
                ITR3.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                int loopTo2 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo2; i++)
                {
                    var item = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        item.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    // These amounts are read from the cell Text rather than Value, so the
                    // displayed text is what gets converted.
                    item.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    item.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    item.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    item.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    item.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    item.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80GGC.Schedule80GGCDetails.Add(item);
                }
                // The schedule totals come from the summary text boxes, not from summing the rows
                // above, so they hold whatever those boxes show when this runs.
                ITR3.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR3.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR3.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR3.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }
        }
    }
}

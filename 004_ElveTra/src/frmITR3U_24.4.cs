/*
 * Copies the disability and donation grids on the form into the 80DD, 80U and 80GGC schedules of
 * the ITR3 return object. Each schedule is created only when its grid has at least one non-empty
 * row. Otherwise the schedule property is not touched. The loop counter i belongs to the form
 * rather than being a local, so this method changes it as it runs.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR3 is passed by ref. The schedule objects are assigned directly onto the caller's
        /// return object.
        /// </summary>
        void GenerateSchedule80DD_80U_80GGC(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if ((spr80DD_Sheet1.NonEmptyRowCount > 0))
            {
                ITR3.Schedule80DD = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80DDJson();
                {
                    // Schedule80DD holds a single set of fields, not a list. Each row therefore
                    // writes over the values set by the row before it.
                    var withBlock = ITR3.Schedule80DD;
                    for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i += 1)
                    {
                        withBlock.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                        // Conversion.Val reads the leading numeric part of the cell, so "12abc"
                        // gives 12 and non-numeric text gives 0. Math.Round then rounds halves to
                        // even, so 1250.5 becomes 1250 and 1251.5 becomes 1252.
                        withBlock.DeductionAmount = (long)Math.Round(Conversion.Val(spr80DD_Sheet1.Cells[i, 1].Value));
                        withBlock.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                        withBlock.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                        withBlock.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                        // The filing date is written as yyyy-MM-dd only when the cell text parses
                        // as a date. Otherwise the property keeps whatever value it already had.
                        if (Information.IsDate(spr80DD_Sheet1.Cells[i, 5].Text)) { withBlock.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd"); }
                        withBlock.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                        withBlock.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                    }
                }
            }

            if ((spr80U_Sheet1.NonEmptyRowCount > 0))
            {
                ITR3.Schedule80U = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80UJson();
                {
                    // Schedule80U also has one set of fields, so later rows replace earlier ones,
                    // as with 80DD.
                    var withBlock = ITR3.Schedule80U;
                    for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i += 1)
                    {
                        withBlock.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                        withBlock.DeductionAmount = (long)Math.Round(Conversion.Val(spr80U_Sheet1.Cells[i, 1].Value));
                        if (Information.IsDate(spr80U_Sheet1.Cells[i, 2].Text)) { withBlock.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd"); }
                        withBlock.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                        withBlock.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                    }
                }
            }

            if ((spr80GGC_Sheet1.NonEmptyRowCount > 0))
            {
                ITR3.Schedule80GGC = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGCJson();
                // Each call builds a fresh list, and every grid row becomes its own detail entry.
                ITR3.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    var detail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text)) { detail.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd"); }
                    // Unlike the 80DD and 80U amounts, which use the cell Value, these amounts are
                    // parsed from the cell Text.
                    detail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    detail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    detail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    detail.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    detail.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    detail.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;

                    ITR3.Schedule80GGC.Schedule80GGCDetails.Add(detail);
                }

                {
                    var withBlock = ITR3.Schedule80GGC;
                    // The totals are read from the form's text boxes, not summed from the detail
                    // rows, so they may differ from the rows added above.
                    withBlock.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                    withBlock.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                    withBlock.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                    withBlock.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
                }
            }
        }
    }
}

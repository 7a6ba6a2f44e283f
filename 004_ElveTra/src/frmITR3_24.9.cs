/*
 * Builds the Schedule VDA section of an ITR3 return object from the rows of a spreadsheet grid,
 * turning each row into a details entry and reading the business and capital-gain totals from two
 * text boxes.
 */
using BriteRex.API21;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Schedule VDA

            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                // The schedule is created only when the grid has rows, so an empty grid leaves
                // ITR3.ScheduleVDA untouched.
                ITR3.ScheduleVDA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleVDAJson();
                ITR3.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
                int I;
                // The loop covers rows 0 to NonEmptyRowCount - 1; for example, 3 rows give I = 0,
                // 1 and 2.
                var loopTo = (short)(sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (I = 0;I <= loopTo; I++)
                {
                    BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson schVDADtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Conversions.ToDate throws if the cell text cannot be read as a date.
                    schVDADtls.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    schVDADtls.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[I, 1].Text).ToString("yyyy-MM-dd");
                    // The head text must match exactly, and any other text leaves HeadUndIncTaxed
                    // unset.
                    if ((sprVDA_Sheet1.Cells[I, 2].Text ?? "") == "BI:Business Income")
                    {
                        schVDADtls.HeadUndIncTaxed = "BI";
                    }
                    else if ((sprVDA_Sheet1.Cells[I, 2].Text ?? "") == "CG:Capital Gain")
                    {
                        schVDADtls.HeadUndIncTaxed = "CG";
                    }

                    // Conversion.Val gives 0 for non-numeric text, and Math.Round rounds halves to
                    // even by default, so 1234.5 becomes 1234.
                    schVDADtls.AcquisitionCost = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 3].Value));
                    schVDADtls.ConsidReceived = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 4].Value));
                    schVDADtls.IncomeFromVDA = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value));
                    ITR3.ScheduleVDA.ScheduleVDADtls.Add(schVDADtls);
                }

                // The totals come from the text boxes and are not summed from the rows.
                ITR3.ScheduleVDA.TotIncBusiness = (long)Math.Round(Conversion.Val(txtTotalVDABP.Text));
                ITR3.ScheduleVDA.TotIncCapGain = (long)Math.Round(Conversion.Val(txtTotalVDACG.Text));
            }
        }
    }
}

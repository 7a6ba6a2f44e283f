/*
 * Fills the VDA schedule of the ITR3 return object from the sprVDA grid rows and two total text
 * boxes, turning dates into yyyy-MM-dd strings and amounts into whole numbers.
 */
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        public void GenerateScheduleVDA(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // With no non-empty rows, ScheduleVDA is not created and keeps whatever value it
            // already had.
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleVDA = new ITR3U_24MainJson.ITRJSon.ScheduleVDAJson();
                ITR3.ScheduleVDA.ScheduleVDADtls = new List<ITR3U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // The checked cast throws OverflowException if the row count minus one is outside
                // the short range.
                var loopTo = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
                for (short i = 0; i <= loopTo; i++)
                {
                    var DtlsFac = new ITR3U_24MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Conversions.ToDate throws if the cell text is not a date, which stops the
                    // whole schedule.
                    DtlsFac.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    DtlsFac.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    // Any other label, or an empty cell, leaves HeadUndIncTaxed unset.
                    if ((sprVDA_Sheet1.Cells[i, 2].Text ?? "") == "BI:Business Income")
                    {
                        DtlsFac.HeadUndIncTaxed = "BI";
                    }
                    else if ((sprVDA_Sheet1.Cells[i, 2].Text ?? "") == "CG:Capital Gain")
                    {
                        DtlsFac.HeadUndIncTaxed = "CG";
                    }

                    // Val reads the leading number, and Math.Round rounds halves to even, so
                    // 1234.5 becomes 1234 and 1235.5 becomes 1236.
                    DtlsFac.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value)));
                    DtlsFac.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value)));
                    DtlsFac.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)));
                    ITR3.ScheduleVDA.ScheduleVDADtls.Add(DtlsFac);
                }

                // The totals are read from the text boxes, not summed from the rows.
                ITR3.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR3.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }
}

/*
 * Builds the VDA schedule of an ITR-2 return from the spreadsheet's rows and the total text box,
 * filling the caller's object in place.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {
    public partial class frmITR2_25 {
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2) {
            // With no non-empty rows, ScheduleVDA is left as the caller passed it.
            if (sprVDA_Sheet1.NonEmptyRowCount > 0) {
                ITR2.ScheduleVDA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVDAJson();
                ITR2.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson>();
                for (int i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++) {
                    var x = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Cell text that isn't a date makes Conversions.ToDate throw. Otherwise the
                    // date is written as yyyy-MM-dd.
                    x.DateofAcquisition = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd"), "");
                    x.DateofTransfer = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd"), "");
                    // Only this exact text, compared case-sensitively, sets the head to CG. Any
                    // other text leaves HeadUndIncTaxed unset.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0) {
                        x.HeadUndIncTaxed = "CG";
                    }
                    // Val reads the leading number, and Math.Round rounds halves to even (2.5
                    // gives 2). The checked cast throws OverflowException outside the long range.
                    x.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value)));
                    x.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value)));
                    x.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value)));
                    ITR2.ScheduleVDA.ScheduleVDADtls.Add(x);
                }
                // The total comes from the text box, not from a sum of the rows.
                ITR2.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txttotVDA.Text)));
            }
        }
    }
}

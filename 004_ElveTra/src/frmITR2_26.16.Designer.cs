using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR2_26MainJson.ITRJson.ITR2Json ITR2)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleVDA = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleVDAJson();
                ITR2.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson>();
                for (short L = 0, loopTo = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1)); L <= loopTo; L++)
                {
                    var svda = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson();
                    svda.DateofAcquisition = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[(int)L, 0].Text).ToString("yyyy-MM-dd"), "");
                    svda.DateofTransfer = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[(int)L, 1].Text).ToString("yyyy-MM-dd"), "");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)L, 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        svda.HeadUndIncTaxed = "CG";
                    }
                    svda.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)L, 3].Value)));
                    svda.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)L, 4].Value)));
                    svda.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)L, 5].Value)));
                    ITR2.ScheduleVDA.ScheduleVDADtls.Add(svda);
                }
                ITR2.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txttotVDA.Text)));
            }
        }
    }
}

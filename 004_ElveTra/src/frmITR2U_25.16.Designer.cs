using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.Win.Spread;
using ITRJson = BriteRex.API21.ITR2U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        #region ADDITIONAL INFORMATION
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleVDA = new ITRJson.ScheduleVDAJson();
                ITR2.ScheduleVDA.ScheduleVDADtls = new List<ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson>();

                for (int rowNumber = 0; rowNumber <= sprVDA_Sheet1.NonEmptyRowCount - 1; rowNumber++)
                {
                    ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson ScheduleVDADtls = new ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson();

                    ScheduleVDADtls.DateofAcquisition = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[rowNumber, 0].Text).ToString("yyyy-MM-dd"), "");
                    ScheduleVDADtls.DateofTransfer = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[rowNumber, 1].Text).ToString("yyyy-MM-dd"), "");

                    if (Operators.CompareString(sprVDA_Sheet1.Cells[rowNumber, 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        ScheduleVDADtls.HeadUndIncTaxed = "CG";
                    }

                    ScheduleVDADtls.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[rowNumber, 3].Value)));

                    ScheduleVDADtls.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[rowNumber, 4].Value)));

                    ScheduleVDADtls.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[rowNumber, 5].Value)));

                    ITR2.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtls);
                }

                ITR2.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txttotVDA.Text)));
            }
        }
        #endregion
    }
}

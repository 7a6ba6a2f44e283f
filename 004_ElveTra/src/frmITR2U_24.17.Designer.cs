using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using static BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleVDAJson;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleVDA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleVDAJson();
                ITR2.ScheduleVDA.ScheduleVDADtls = new List<ScheduleVDADtlsJson>();

                for (short i = 0; i < sprVDA_Sheet1.NonEmptyRowCount; i += 1)
                {
                    ScheduleVDADtlsJson ScheduleVDADtls = new ScheduleVDADtlsJson();

                    ScheduleVDADtls.DateofAcquisition = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd"), "");
                    ScheduleVDADtls.DateofTransfer = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd"), "");
                    if ((sprVDA_Sheet1.Cells[i, 2].Text == "CG:Capital Gain"))
                    {
                        ScheduleVDADtls.HeadUndIncTaxed = "CG";
                    }

                    ScheduleVDADtls.AcquisitionCost = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value));
                    ScheduleVDADtls.ConsidReceived = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value));
                    ScheduleVDADtls.IncomeFromVDA = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));

                    ITR2.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtls);

                }
                ITR2.ScheduleVDA.TotIncCapGain = (long)Math.Round(Conversion.Val(txttotVDA.Text));
            }

        }

    }
}

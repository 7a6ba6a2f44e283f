using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{

        public void GenerateScheduleVDA(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleVDA = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleVDAJson();
                ITR2.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson>();
                short Clmn1 = 0;
                int Ansi;
                short loopTo = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
                for (Ansi = 0; Ansi <= loopTo; Ansi += 1)
                {
                    var ScheduleVDADtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson();

                    ScheduleVDADtls.DateofAcquisition = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[(int)Ansi, 0].Text).ToString("yyyy-MM-dd"), "");
                    ScheduleVDADtls.DateofTransfer = Strings.Format(Conversions.ToDate(sprVDA_Sheet1.Cells[(int)Ansi, 1].Text).ToString("yyyy-MM-dd"), "");
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)Ansi, Clmn1 + 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        ScheduleVDADtls.HeadUndIncTaxed = "CG";
                    }
                    ScheduleVDADtls.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)Ansi, Clmn1 + 3].Value)));
                    ScheduleVDADtls.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)Ansi, Clmn1 + 4].Value)));
                    ScheduleVDADtls.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)Ansi, Clmn1 + 5].Value)));
                    ITR2.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtls);
                }

                ITR2.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txttotVDA.Text)));
		    }
        }
    }
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		public void GenerateScheduleVDA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (this.sprVDA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR3.ScheduleVDA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleVDAJson();
				ITR3.ScheduleVDA.ScheduleVDADtls = new global::System.Collections.Generic.List<BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();
				short lastRow = checked((short)(this.sprVDA_Sheet1.NonEmptyRowCount - 1));
				for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
				{
					BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();
					scheduleVDADtlsJson.DateofAcquisition = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)row, 0].Text).ToString("yyyy-MM-dd");
					scheduleVDADtlsJson.DateofTransfer = Conversions.ToDate(this.sprVDA_Sheet1.Cells[(int)row, 1].Text).ToString("yyyy-MM-dd");
					if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)row, 2].Text, "BI:Business Income", false) == 0)
					{
						scheduleVDADtlsJson.HeadUndIncTaxed = "BI";
					}
					else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[(int)row, 2].Text, "CG:Capital Gain", false) == 0)
					{
						scheduleVDADtlsJson.HeadUndIncTaxed = "CG";
					}
					scheduleVDADtlsJson.AcquisitionCost = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)row, 3].Value))));
					scheduleVDADtlsJson.ConsidReceived = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)row, 4].Value))));
					scheduleVDADtlsJson.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[(int)row, 5].Value))));
					ITR3.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtlsJson);
				}
				ITR3.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(this.txtTotalVDABP.Text)));
				ITR3.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(this.txtTotalVDACG.Text)));
			}
		}
	}
}

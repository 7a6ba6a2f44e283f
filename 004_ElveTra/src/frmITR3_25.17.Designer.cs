using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		public void GenerateScheduleVDA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (this.sprVDA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR3.ScheduleVDA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleVDAJson();
				ITR3.ScheduleVDA.ScheduleVDADtls = new global::System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson>();

				int RowMax = this.sprVDA_Sheet1.NonEmptyRowCount - 1;
				for (int RowCtr = 0; RowCtr <= RowMax; RowCtr++)
				{

					var ScheduleVDADtlsJson = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson();

					ScheduleVDADtlsJson.DateofAcquisition = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(this.sprVDA_Sheet1.Cells[RowCtr, 0].Text).ToString("yyyy-MM-dd");
					ScheduleVDADtlsJson.DateofTransfer = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(this.sprVDA_Sheet1.Cells[RowCtr, 1].Text).ToString("yyyy-MM-dd");
					if (Operators.CompareString(this.sprVDA_Sheet1.Cells[RowCtr, 2].Text, "BI:Business Income", false) == 0)
					{
						ScheduleVDADtlsJson.HeadUndIncTaxed = "BI";
					}
					else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[RowCtr, 2].Text, "CG:Capital Gain", false) == 0)
					{
						ScheduleVDADtlsJson.HeadUndIncTaxed = "CG";
					}
					ScheduleVDADtlsJson.AcquisitionCost = checked((long)Math.Round(Conversion.Val(this.sprVDA_Sheet1.Cells[RowCtr, 3].Value)));
					ScheduleVDADtlsJson.ConsidReceived = checked((long)Math.Round(Conversion.Val(this.sprVDA_Sheet1.Cells[RowCtr, 4].Value)));
					ScheduleVDADtlsJson.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(this.sprVDA_Sheet1.Cells[RowCtr, 5].Value)));
					ITR3.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtlsJson);
				}
				ITR3.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(this.txtTotalVDABP.Text)));
				ITR3.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(this.txtTotalVDACG.Text)));
			}

		}
	}
}

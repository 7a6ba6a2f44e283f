using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ElveTra;
namespace ElveTra;

public partial class frmITR2_24 : Form
{
	private void ImportSchedule5A2014(ref ITR2_24MainJson objJSon)
	{
		if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014))
		{
			cboSch5A.Text = "Yes";
			sprITR2Sch5A_Sheet1.Cells[0, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.NameOfSpouse;
			sprITR2Sch5A_Sheet1.Cells[1, 2].Text = objJSon.ITR.ITR2.Schedule5A2014.PANOfSpouse;
			sprITR2Sch5A_Sheet1.Cells[1, 4].Text = objJSon.ITR.ITR2.Schedule5A2014.AadhaarOfSpouse;
			if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome))
			{
				sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
				sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
				sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
				sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome))
			{
				sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
				sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
				sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
				sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome))
			{
				sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
				sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
				sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
				sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
			}
			sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
			sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
			sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
			sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
		}
	}
}

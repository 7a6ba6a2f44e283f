/*
 * Fills the TPSA section of the form from a deserialized ITR3 return: summary amounts go into text
 * boxes, and each tax payment detail becomes a row of the payment grid.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		private void ImportTPSA
		(
			ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3
		)
		{
			checked
			{
				// When the schedule is absent nothing is changed, so the controls keep whatever
				// they already showed.
				if (!Information.IsNothing((object)ITR3.ScheduleTPSA))
				{
					txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR3.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
					txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR3.ScheduleTPSA.AdditionalIncTax18PercAbove);
					txtSurcharge12Perc.Text = Conversions.ToString(ITR3.ScheduleTPSA.Surcharge12Perc);
					txtHealthEducationCess.Text = Conversions.ToString(ITR3.ScheduleTPSA.HealthEducationCess);
					txtTotalAdditionalTax.Text = Conversions.ToString(ITR3.ScheduleTPSA.TotalAdditionalTax);
					txtTaxesPaid.Text = Conversions.ToString(ITR3.ScheduleTPSA.TaxesPaid);
					txtNetTaxPayable.Text = Conversions.ToString(ITR3.ScheduleTPSA.NetTaxPayable);
					// The shared row counter i is reset so that details start in grid row 0.
					i = 0;
					if (!(Information.IsNothing((object)ITR3.ScheduleTPSA) | Information.IsNothing((object)ITR3.ScheduleTPSA.DtlsTaxesPaid)))
					{
						foreach (ITR3U_25MainJson.ITRJSon.ScheduleTPSAJson.DtlsTaxesPaidJson item in ITR3.ScheduleTPSA.DtlsTaxesPaid)
						{
							// Grows the grid so one row always stays after the last one written;
							// with RowCount 1, writing row 0 first raises it to 2.
							if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
							{
								sprTPSAPaymentDetails_Sheet1.RowCount++;
							}
							sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = item.BSRCode;
							sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = item.BankBranchName;
							// A missing or unparseable deposit date leaves the cell blank instead
							// of throwing.
							if (Information.IsDate((object)item.DateDep))
							{
								sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Strings.Format((object)Conversions.ToDate(item.DateDep), "dd/MM/yyyy");
							}
							else
							{
								sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = "";
							}
							sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.SrlNoOfChaln);
							sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.Amount);
							i++;
						}
					}
				}
			}
		}
	}
}

/*
 * Copies the ScheduleOA part of a parsed ITR7 return into the form's combo boxes, text boxes and
 * business-activity grid. Flag and code fields are mapped to fixed combo indexes or Yes/No text.
 * Nothing is changed when ScheduleOA is null.
 */
using System;
using FarPoint.Win.Spread;

namespace ElveTra
{

    public partial class frmITR7_24
	{
		
		#region "ImportSchedule"
		
		/// <summary>
		/// The ITR7 object is only read here, never reassigned.
		/// </summary>
		private void ImportScheduleOA(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
		{
			short j = 0;
			if(!(ITR7.ScheduleOA == null)) {
				// Any flag other than "Y", null included, shows "No"; the same holds for the
				// change-in-accounting flag below.
				cboOA.Text = Convert.ToString(ITR7.ScheduleOA.IncUnHeadBPFlag == "Y" ? "Yes" : "No");
				if(!(ITR7.ScheduleOA.NatOfBus == null)) {
					// One counter runs across all NatOfBus groups, so their entries fill
					// consecutive grid rows.
					j = 0;
					foreach (var NatOfBus in ITR7.ScheduleOA.NatOfBus) {
						foreach (var natureofbusiness in NatOfBus.NatureOfBusiness) {
							// The grid grows once j reaches the last row, keeping one empty row at
							// the end: with RowCount 3 and j 2, RowCount becomes 4 and row 3 stays
							// blank.
							if(j >= sprBusinessActivity_Sheet1.RowCount-1) {
								SheetView temp_Sheet = sprBusinessActivity_Sheet1;
								temp_Sheet.RowCount++;
							}
							sprBusinessActivity_Sheet1.Cells[j, 0].Text = natureofbusiness.Code;
							sprBusinessActivity_Sheet1.Cells[j, 1].Text = natureofbusiness.TradeName1;
							j++;
						}
					}
				}
				
				// Values other than CASH or MERC leave the current selection as it is.
				if(ITR7.ScheduleOA.MethodOfAcct == "CASH") {
					cboAccountingMethod.SelectedIndex = 1;
				}
				else if(ITR7.ScheduleOA.MethodOfAcct == "MERC") {
					cboAccountingMethod.SelectedIndex = 0;
				}
				cboChangeInAccounting.Text = Convert.ToString(ITR7.ScheduleOA.ChangeInAcctMethFlg == "Y" ? "Yes" : "No");
				txtEffectOnProfit.Text = Convert.ToString(ITR7.ScheduleOA.ProfDeviatDueAcctMeth);
				if (ITR7.ScheduleOA.MethodOfValClgStk != null)
				{
					// Codes "1" to "3" map to indexes 0 to 2; any other code leaves the selection
					// unchanged.
					if (ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial == "1")
					{
						cboRawMaterial.SelectedIndex = 0;
					}
					else if (ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial == "2")
					{
						cboRawMaterial.SelectedIndex = 1;
					}
					else if (ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial == "3")
					{
						cboRawMaterial.SelectedIndex = 2;
					}
					if(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods == "1") {
						cboFinishedGoods.SelectedIndex = 0;
					}
					else if(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods == "2") {
						cboFinishedGoods.SelectedIndex = 1;
					}
					else if(ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods == "3") {
						cboFinishedGoods.SelectedIndex = 2;
					}
					// "Y" selects index 0 and "N" index 1; any other value leaves the selection as
					// it is.
					if(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg == "Y") {
						cboStockValuation.SelectedIndex = 0;
					}
					else if(ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg == "N") {
						cboStockValuation.SelectedIndex = 1;
					}
					txtEffectOnProfitLoss.Text = Convert.ToString(ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL);
				}
				txtNoOfBranches.Text = Convert.ToString(ITR7.ScheduleOA.NumberOfBranches);
			}
		}
		#endregion
		
	}
}

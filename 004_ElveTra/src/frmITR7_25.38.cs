/*
 * Fills the ScheduleOA section of an ITR7 JSON object from form controls: yes/no flags from combo
 * boxes, business activity rows from a grid, branch count, accounting method and stock valuation
 * settings. Each call builds a new ScheduleOA, so any earlier content in that section is
 * discarded. The form-level field i serves as the loop counter.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		private int i;

		private void GenerateScheduleOA(ref ITR7_25MainJson.ITR7Json ITR7)
		{
			ITR7.ScheduleOA = new ITR7_25MainJson.ITR7Json.ScheduleOAJson();
			if (Operators.CompareString(cboOA.Text, "Yes", false) == 0)
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "Y";
			}
			else
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "N";
			}
			// NatOfBus is created only when the first grid cell has text; otherwise it keeps its
			// default value. All rows go into a single NatOfBus entry.
			if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[0, 0].Text, "", false) != 0)
			{
				ITR7.ScheduleOA.NatOfBus = new List<ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson>();
				ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson _NatOfBus = new ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson();
				_NatOfBus.NatureOfBusiness = new List<ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson>();
				// With three filled rows, NonEmptyRowCount is 3, so loopTo is 2 and rows 0 to 2
				// are read.
				var loopTo = checked(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo; i++)
				{
					ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson _NatureOfBusiness = new ITR7_25MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson();
					_NatureOfBusiness.Code = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
					_NatureOfBusiness.TradeName1 = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
					_NatOfBus.NatureOfBusiness.Add(_NatureOfBusiness);
				}
				ITR7.ScheduleOA.NatOfBus.Add(_NatOfBus);
			}
			// Val reads the leading number and gives 0 for non-numeric text, so "12.6" becomes 13.
			// The checked cast throws if the value exceeds the int range.
			ITR7.ScheduleOA.NumberOfBranches = checked((int)Math.Round(Conversion.Val(txtNoOfBranches.Text)));
			// Only index 1 gives CASH; any other index, including -1 with nothing selected, gives
			// MERC.
			if (cboAccountingMethod.SelectedIndex == 1)
			{
				ITR7.ScheduleOA.MethodOfAcct = "CASH";
			}
			else
			{
				ITR7.ScheduleOA.MethodOfAcct = "MERC";
			}
			// Only index 0 gives Y; all other indexes, including no selection, give N.
			if (cboChangeInAccounting.SelectedIndex == 0)
			{
				ITR7.ScheduleOA.ChangeInAcctMethFlg = "Y";
			}
			else
			{
				ITR7.ScheduleOA.ChangeInAcctMethFlg = "N";
			}
			ITR7.ScheduleOA.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfit.Text)));
			ITR7.ScheduleOA.MethodOfValClgStk = new ITR7_25MainJson.ITR7Json.ScheduleOAJson.MethodOfValClgStkJson();
			// Empty combo text is sent as "1"; otherwise the combo text is sent as it is.
			ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboRawMaterial.Text, "", false) == 0, 1, cboRawMaterial.Text));
			ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboFinishedGoods.Text, "", false) == 0, 1, cboFinishedGoods.Text));
			// The flag depends only on whether the combo has any text, not on which option is
			// chosen.
			ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboStockValuation.Text, "", false) == 0, "N", "Y"));
			ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfitLoss.Text)));
		}
	}
}

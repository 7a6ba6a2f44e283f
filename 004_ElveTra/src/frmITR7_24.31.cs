/*
 * Fills the ScheduleOA part of an ITR7 return from this form's controls, replacing any ScheduleOA
 * already on the object passed by reference. Combo choices become Y/N or method codes, grid rows
 * become nature-of-business entries, and text boxes become numbers.
 */
using static BriteRex.API21.ITR7_24MainJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Newtonsoft.Json;
using BriteRex.API21;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{

		private void GenerateScheduleOA(ref ITR7Json ITR7)
		{
			ITR7.ScheduleOA = new ITR7Json.ScheduleOAJson();

			if ((cboOA.Text ?? "") == "Yes")
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "Y";
			}
			else
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "N";
			}

			// The business list is built only when the grid's first cell has text; otherwise
			// NatOfBus stays unset. All rows go into one NatOfBusJson wrapper.
			if ((sprBusinessActivity_Sheet1.Cells[0, 0].Text ?? "") != "")
			{
				ITR7.ScheduleOA.NatOfBus = new List<ITR7Json.ScheduleOAJson.NatOfBusJson>();
				var NatOfBus = new ITR7Json.ScheduleOAJson.NatOfBusJson();
				NatOfBus.NatureOfBusiness = new List<ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson>();
				// The loop uses the class field i, not a local. With three filled rows, i runs
				// from 0 to 2.
				for (i = 0; i <= checked(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1); i++)
				{
					var NatureOfBusiness = new ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson();
					NatureOfBusiness.Code = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
					NatureOfBusiness.TradeName1 = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
					NatOfBus.NatureOfBusiness.Add(NatureOfBusiness);
				}
				ITR7.ScheduleOA.NatOfBus.Add(NatOfBus);
			}

			// Val reads the leading number, so "12abc" gives 12. Math.Round rounds halves to even,
			// so 2.5 gives 2.
			ITR7.ScheduleOA.NumberOfBranches = checked((int)Math.Round(Conversion.Val(txtNoOfBranches.Text)));

			// Only index 1 maps to CASH; any other index, including -1 for no selection, gives
			// MERC.
			if (cboAccountingMethod.SelectedIndex == 1)
			{
				ITR7.ScheduleOA.MethodOfAcct = "CASH";
			}
			else
			{
				ITR7.ScheduleOA.MethodOfAcct = "MERC";
			}

			if (cboChangeInAccounting.SelectedIndex == 0)
			{
				ITR7.ScheduleOA.ChangeInAcctMethFlg = "Y";
			}
			else
			{
				ITR7.ScheduleOA.ChangeInAcctMethFlg = "N";
			}

			ITR7.ScheduleOA.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfit.Text)));
			ITR7.ScheduleOA.MethodOfValClgStk = new ITR7Json.ScheduleOAJson.MethodOfValClgStkJson();
			// An empty combo falls back to "1" here.
			ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf((cboRawMaterial.Text ?? "") == "", 1, cboRawMaterial.Text));
			ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf((cboFinishedGoods.Text ?? "") == "", 1, cboFinishedGoods.Text));
			// The flag is Y whenever any valuation text is present, whatever that text is.
			ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf((cboStockValuation.Text ?? "") == "", "N", "Y"));
			ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfitLoss.Text)));
		}
	}
}

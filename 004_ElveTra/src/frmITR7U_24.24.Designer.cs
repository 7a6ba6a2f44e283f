using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{

		private void GenerateScheduleOA(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
		{
			ITR7.ScheduleOA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson();
			if ((cboOA.Text ?? "") == "Yes")
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "Y";
			}
			else
			{
				ITR7.ScheduleOA.IncUnHeadBPFlag = "N";
			}
			if ((sprBusinessActivity_Sheet1.Cells[0, 0].Text ?? "") != "")
			{
				ITR7.ScheduleOA.NatOfBus = new System.Collections.Generic.List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson>();
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson objNat = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson();
				objNat.NatureOfBusiness = new System.Collections.Generic.List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson>();
				var loopTo = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= loopTo; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson objNatofbus = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.NatOfBusJson.NatureOfBusinessJson();
					objNatofbus.Code = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
					objNatofbus.TradeName1 = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
					objNat.NatureOfBusiness.Add(objNatofbus);
				}
				ITR7.ScheduleOA.NatOfBus.Add(objNat);
			}
			ITR7.ScheduleOA.NumberOfBranches = checked((int)Math.Round(Conversion.Val(txtNoOfBranches.Text)));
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
			ITR7.ScheduleOA.MethodOfValClgStk = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOAJson.MethodOfValClgStkJson();
			ITR7.ScheduleOA.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf((cboRawMaterial.Text ?? "") == "", 1, cboRawMaterial.Text));
			ITR7.ScheduleOA.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf((cboFinishedGoods.Text ?? "") == "", 1, cboFinishedGoods.Text));
			ITR7.ScheduleOA.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf((cboStockValuation.Text ?? "") == "", "N", "Y"));
			ITR7.ScheduleOA.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEffectOnProfitLoss.Text)));
		}
	}
}

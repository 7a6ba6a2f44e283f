using System.Collections.Generic;
using BriteRex;

namespace ElveTra
{
public partial class frmITR3_26 : System.Windows.Forms.Form
{
	private void ImportPartA_OI(
		ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
	{
		int num = 4;
		if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_OI))
		{
			if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
				this.sprOI_Sheet1.Cells[0, num].Text = "Mercantile";
			else
				this.sprOI_Sheet1.Cells[0, num].Text = "Cash";
			if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
				this.sprOI_Sheet1.Cells[1, num].Text = "Yes";
			else
				this.sprOI_Sheet1.Cells[1, num].Text = "No";
			this.sprOI_Sheet1.Cells[2, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.ProfDeviatDueAcctMeth);
			this.sprOI_Sheet1.Cells[3, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.DecProOrIncLossUs145_2);
			if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_OI.MethodOfValClgStk))
			{
				this.sprOI_Sheet1.Cells[5, num].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial;
				this.sprOI_Sheet1.Cells[6, num].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods;
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
					this.sprOI_Sheet1.Cells[7, num].Text = "Yes";
				else
					this.sprOI_Sheet1.Cells[7, num].Text = "No";
				this.sprOI_Sheet1.Cells[8, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL);
				this.sprOI_Sheet1.Cells[9, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A);
			}
			this.sprOI_Sheet1.Cells[11, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.Section28Items);
			this.sprOI_Sheet1.Cells[12, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue);
			this.sprOI_Sheet1.Cells[13, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim);
			this.sprOI_Sheet1.Cells[14, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc);
			this.sprOI_Sheet1.Cells[15, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt);
			this.sprOI_Sheet1.Cells[16, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt);
			this.sprOI_Sheet1.Cells[18, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem);
			this.sprOI_Sheet1.Cells[19, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem);
			this.sprOI_Sheet1.Cells[20, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum);
			this.sprOI_Sheet1.Cells[21, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap);
			this.sprOI_Sheet1.Cells[22, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc);
			this.sprOI_Sheet1.Cells[23, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt);
			this.sprOI_Sheet1.Cells[24, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt);
			this.sprOI_Sheet1.Cells[25, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD);
			this.sprOI_Sheet1.Cells[26, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt);
			this.sprOI_Sheet1.Cells[27, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt);
			this.sprOI_Sheet1.Cells[28, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits);
			this.sprOI_Sheet1.Cells[29, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt);
			this.sprOI_Sheet1.Cells[30, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn);
			this.sprOI_Sheet1.Cells[31, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr);
			this.sprOI_Sheet1.Cells[32, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp);
			this.sprOI_Sheet1.Cells[33, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt);
			this.sprOI_Sheet1.Cells[34, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS);
			this.sprOI_Sheet1.Cells[35, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances);
			this.sprOI_Sheet1.Cells[36, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36);
			this.sprOI_Sheet1.Cells[38, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp);
			this.sprOI_Sheet1.Cells[39, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PersonalExp);
			this.sprOI_Sheet1.Cells[40, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp);
			this.sprOI_Sheet1.Cells[41, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp);
			this.sprOI_Sheet1.Cells[42, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp);
			this.sprOI_Sheet1.Cells[43, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp);
			this.sprOI_Sheet1.Cells[44, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OffenceExp);
			this.sprOI_Sheet1.Cells[45, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability);
			this.sprOI_Sheet1.Cells[46, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37);
			this.sprOI_Sheet1.Cells[47, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37);
			this.sprOI_Sheet1.Cells[49, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt);
			this.sprOI_Sheet1.Cells[50, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt);
			this.sprOI_Sheet1.Cells[51, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt);
			this.sprOI_Sheet1.Cells[52, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt);
			this.sprOI_Sheet1.Cells[53, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits);
			this.sprOI_Sheet1.Cells[54, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.WTAmt);
			this.sprOI_Sheet1.Cells[55, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee);
			this.sprOI_Sheet1.Cells[56, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner);
			this.sprOI_Sheet1.Cells[57, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.OthDisallow);
			this.sprOI_Sheet1.Cells[58, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40);
			this.sprOI_Sheet1.Cells[59, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll);
			this.sprOI_Sheet1.Cells[61, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b);
			this.sprOI_Sheet1.Cells[62, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash);
			this.sprOI_Sheet1.Cells[63, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat);
			this.sprOI_Sheet1.Cells[64, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust);
			this.sprOI_Sheet1.Cells[65, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow);
			this.sprOI_Sheet1.Cells[66, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A);
			this.sprOI_Sheet1.Cells[68, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt);
			this.sprOI_Sheet1.Cells[69, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF);
			this.sprOI_Sheet1.Cells[70, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm);
			this.sprOI_Sheet1.Cells[71, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI);
			this.sprOI_Sheet1.Cells[72, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp);
			this.sprOI_Sheet1.Cells[73, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank);
			this.sprOI_Sheet1.Cells[74, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable);
			this.sprOI_Sheet1.Cells[75, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable);
			this.sprOI_Sheet1.Cells[76, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable);
			this.sprOI_Sheet1.Cells[77, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b);
			this.sprOI_Sheet1.Cells[79, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt);
			this.sprOI_Sheet1.Cells[80, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF);
			this.sprOI_Sheet1.Cells[81, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm);
			this.sprOI_Sheet1.Cells[82, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI);
			this.sprOI_Sheet1.Cells[83, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp);
			this.sprOI_Sheet1.Cells[84, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank);
			this.sprOI_Sheet1.Cells[85, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable);
			this.sprOI_Sheet1.Cells[86, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable);
			this.sprOI_Sheet1.Cells[87, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable);
			this.sprOI_Sheet1.Cells[88, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b);
			this.sprOI_Sheet1.Cells[90, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty);
			this.sprOI_Sheet1.Cells[91, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax);
			this.sprOI_Sheet1.Cells[92, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax);
			this.sprOI_Sheet1.Cells[93, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax);
			this.sprOI_Sheet1.Cells[94, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax);
			this.sprOI_Sheet1.Cells[95, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax);
			this.sprOI_Sheet1.Cells[96, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax);
			this.sprOI_Sheet1.Cells[97, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess);
			this.sprOI_Sheet1.Cells[98, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT);
			this.sprOI_Sheet1.Cells[99, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABs);
			this.sprOI_Sheet1.Cells[100, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33AB);
			this.sprOI_Sheet1.Cells[101, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABA);
			this.sprOI_Sheet1.Cells[102, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.ProfTaxAmtUs41);
			this.sprOI_Sheet1.Cells[103, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.PriorAmtIncCrDrPL);
			this.sprOI_Sheet1.Cells[104, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.AmountOfExpDisAllwUs14A);
			this.sprOI_Sheet1.Cells[106, num].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.PARTA_OI.InterestDisAllowUs23SMEAct);
			if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PARTA_OI.ScheduleTPSAFlg, "Yes", false) == 0)
				this.sprOI_Sheet1.Cells[105, num].Text = "Yes";
			else
				this.sprOI_Sheet1.Cells[105, num].Text = "No";
		}
	}

	private void ImportPARTA_QD(
		ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
	{
		BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson quantitDetJson1;
		List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator1 = default(List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator);
		List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator2 = default(List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator);
		List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator3 = default(List<BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator);
		if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_QD))
		{
			if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_QD.TradingConcern))
			{
				quantitDetJson1 = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson();
				this.i = 0;
				try
				{
					enumerator1 = ITR3.PARTA_QD.TradingConcern.QuantitDet.GetEnumerator();
					while (enumerator1.MoveNext())
					{
						BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson current = enumerator1.Current;
						if (this.i >= checked(this.sprGoodsTraded_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView sheetView = this.sprGoodsTraded_Sheet1;
							sheetView.RowCount = checked(sheetView.RowCount + 1);
						}
						this.sprGoodsTraded_Sheet1.Cells[this.i, 0].Text = current.ItemName;
						this.sprGoodsTraded_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(current.UnitOfMeasure);
						this.sprGoodsTraded_Sheet1.Cells[this.i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.OpeningStock);
						this.sprGoodsTraded_Sheet1.Cells[this.i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PurchaseQty);
						this.sprGoodsTraded_Sheet1.Cells[this.i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.SaleQty);
						this.sprGoodsTraded_Sheet1.Cells[this.i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.ClgStock);
						this.sprGoodsTraded_Sheet1.Cells[this.i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.AnyShortExces);
						this.i = checked(this.i + 1);
					}
				}
				finally
				{
					enumerator1.Dispose();
				}
			}
			if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern.RawMaterial))
				{
					this.i = 0;
					try
					{
						enumerator2 = ITR3.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet.GetEnumerator();
						while (enumerator2.MoveNext())
						{
							BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson current = enumerator2.Current;
							if (this.i >= checked(this.sprRawmaterial_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView sheetView = this.sprRawmaterial_Sheet1;
								sheetView.RowCount = checked(sheetView.RowCount + 1);
							}
							this.sprRawmaterial_Sheet1.Cells[this.i, 0].Text = current.ItemName;
							this.sprRawmaterial_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(current.UnitOfMeasure);
							this.sprRawmaterial_Sheet1.Cells[this.i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.OpeningStock);
							this.sprRawmaterial_Sheet1.Cells[this.i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PurchaseQty);
							this.sprRawmaterial_Sheet1.Cells[this.i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PrevYrConsum);
							this.sprRawmaterial_Sheet1.Cells[this.i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.SaleQty);
							this.sprRawmaterial_Sheet1.Cells[this.i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.ClgStock);
							this.sprRawmaterial_Sheet1.Cells[this.i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.yldFinisProd);
							this.sprRawmaterial_Sheet1.Cells[this.i, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PercentYld);
							this.sprRawmaterial_Sheet1.Cells[this.i, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.AnyShortExces);
							this.i = checked(this.i + 1);
						}
					}
					finally
					{
						enumerator2.Dispose();
					}
				}
				if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern.FinishrByProd))
				{
					this.i = 0;
					try
					{
						enumerator3 = ITR3.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet.GetEnumerator();
						while (enumerator3.MoveNext())
						{
							BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson current = enumerator3.Current;
							if (this.i >= checked(this.sprFinishedProduct_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView sheetView = this.sprFinishedProduct_Sheet1;
								sheetView.RowCount = checked(sheetView.RowCount + 1);
							}
							this.sprFinishedProduct_Sheet1.Cells[this.i, 0].Text = current.ItemName;
							this.sprFinishedProduct_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(current.UnitOfMeasure);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.OpeningStock);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PurchaseQty);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.PrevyrManfact);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.SaleQty);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.ClgStock);
							this.sprFinishedProduct_Sheet1.Cells[this.i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(current.AnyShortExces);
							this.i = checked(this.i + 1);
						}
					}
					finally
					{
						enumerator3.Dispose();
					}
				}
			}
		}
	}
}
}

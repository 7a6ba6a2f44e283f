using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{
			PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
		}

		private static string SqlQuote(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		private void ImportFromJson(string FileName)
		{
			TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + SqlQuote(TPITRMod1.strFY) + "' ";
			Connect.RunSql(TPITRMod1.strsql);
			sprIASDetails_Sheet1.ColumnCount = 5;
			BriteRex.API21.ITR6U_24MainJson JS = new BriteRex.API21.ITR6U_24MainJson();
			JS = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR6U_24MainJson>(System.IO.File.ReadAllText(FileName));
			if (Information.IsNothing(JS.ITR.ITR6))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-6 Json file.");
				return;
			}

			BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6 = JS.ITR.ITR6;
			ImportPartA_GEN1(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPartA_GEN2(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPARTA_BS(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPARTA_IndBS(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPartA_PL(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPartA_IndPL(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPartA_OI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPARTA_QD_OL(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportVerification(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleHP(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleBP(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			if (! Information.IsNothing(JS.ITR.ITR6.ScheduleDPM))
			{
				ITR6 = JS.ITR.ITR6;
				ImportScheduleDPM(ref ITR6);
				JS.ITR.ITR6 = ITR6;
			}

			if (! Information.IsNothing(JS.ITR.ITR6.ScheduleDOA))
			{
				ITR6 = JS.ITR.ITR6;
				ImportScheduleDOA(ref ITR6);
				JS.ITR.ITR6 = ITR6;
			}

			ITR6 = JS.ITR.ITR6;
			ImportScheduleDEP_DCG(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleESR(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSTCGFor23(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportLTCG23(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleCG(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleVDA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleOS(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleCYLA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleBFLA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleCFL(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleUD(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			if (Operators.CompareString(sprSchUD_Sheet1.Cells[0, 0].Text, "", false) == 0)
			{
				sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
			}

			ITR6 = JS.ITR.ITR6;
			ImportSchedule10AA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule80G_80RA_80GGA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule80GGC_80IAC_80LA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule80_IA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule80_IB(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule80_IC(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleVIA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleSI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleEI_IF(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			if (! Information.IsNothing(JS.ITR.ITR6.ScheduleMAT))
			{
				ITR6 = JS.ITR.ITR6;
				ImportScheduleMAT(ref ITR6);
				JS.ITR.ITR6 = ITR6;
			}

			if (! Information.IsNothing(JS.ITR.ITR6.ScheduleMATC))
			{
				ITR6 = JS.ITR.ITR6;
				ImportScheduleMATC(ref ITR6);
				JS.ITR.ITR6 = ITR6;
			}

			ITR6 = JS.ITR.ITR6;
			ImportBBS_TPSA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule115TD(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleFSI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleFA(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleGST(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleFD(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportScheduleSH_AL(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportSchedule112A_115AD(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			object tempRefParam = RuntimeHelpers.GetObjectValue(new object());
			sprIncChargebleIT3_Change(tempRefParam, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
			object tempRefParam2 = RuntimeHelpers.GetObjectValue(new object());
			sprAdvanceTax_Change(tempRefParam2, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
			object tempRefParam3 = RuntimeHelpers.GetObjectValue(new object());
			sprTDS16A_Change(tempRefParam3, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			object tempRefParam4 = RuntimeHelpers.GetObjectValue(new object());
			sprTDS26QB_Change(tempRefParam4, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			object tempRefParam5 = RuntimeHelpers.GetObjectValue(new object());
			sprTCS_Change(tempRefParam5, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
			ITR6 = JS.ITR.ITR6;
			ImportPartB_TI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			ITR6 = JS.ITR.ITR6;
			ImportPartB_TTI(ref ITR6);
			JS.ITR.ITR6 = ITR6;
			if (sprIASDetails_Sheet1.NonEmptyRowCount > 0)
			{
				TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + SqlQuote(TPITRMod1.strFY) + "'";
				Connect.RunSql(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + SqlQuote(TPITRMod1.strFY) + "'";
				DataTable dt = Connect.GetTable(TPITRMod1.strsql);
				int loopTo = (sprIASDetails_Sheet1.NonEmptyRowCount - 1);
				for (short i = 0; i <= loopTo; i++)
				{
					DataRow dtRow;
					dtRow = dt.NewRow();
					dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
					dtRow["FY"] = TPITRMod1.strFY;
					dtRow["Header"] = sprIASDetails_Sheet1.Cells[i, 2].Text;
					dtRow["AccountType"] = sprIASDetails_Sheet1.Cells[i, 3].Text;
					dtRow["Discription"] = sprIASDetails_Sheet1.Cells[i, 0].Text;
					dtRow["Amount"] = Conversion.Val(sprIASDetails_Sheet1.Cells[i, 1].Value);
					dt.Rows.Add(dtRow);
				}

				Connect.UpdateDataSet(TPITRMod1.strsql, dt);
			}
			else
			{
				sprIASDetails_Sheet1.Columns.Count = 2;
				sprIASDetails_Sheet1.RowCount = 0;
				sprIASDetails_Sheet1.RowCount = 2;
			}

			ITR6 = JS.ITR.ITR6;
			ImportITRU(ref ITR6);
			JS.ITR.ITR6 = ITR6;
		}

		private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (! Information.IsNothing(ITR6.Schedule112A))
			{
				i = 0;
				if (! Information.IsNothing(ITR6.Schedule112A.Schedule112ADtls))
				{
					foreach (var Schedule112ADtlsJSon in ITR6.Schedule112A.Schedule112ADtls)
					{
						var withBlock = Schedule112ADtlsJSon;
						if (i >= (sprCG112A_Sheet1.RowCount - 1))
							sprCG112A_Sheet1.RowCount += 1;
						sprCG112A_Sheet1.Cells[i, 0].Value = withBlock.ShareOnOrBefore;
						sprCG112A_Sheet1.Cells[i, 1].Text = withBlock.ISINCode;
						sprCG112A_Sheet1.Cells[i, 2].Text = withBlock.ShareUnitName;
						sprCG112A_Sheet1.Cells[i, 3].Value = withBlock.NumSharesUnits;
						sprCG112A_Sheet1.Cells[i, 4].Value = withBlock.SalePricePerShareUnit;
						sprCG112A_Sheet1.Cells[i, 5].Value = withBlock.TotSaleValue;
						sprCG112A_Sheet1.Cells[i, 6].Value = withBlock.CostAcqWithoutIndx;
						sprCG112A_Sheet1.Cells[i, 7].Value = withBlock.AcquisitionCost;
						sprCG112A_Sheet1.Cells[i, 8].Value = withBlock.LTCGBeforelower6and11;
						sprCG112A_Sheet1.Cells[i, 9].Value = withBlock.FairMktValuePerShareunit;
						sprCG112A_Sheet1.Cells[i, 10].Value = withBlock.TotFairMktValueCapAst;
						sprCG112A_Sheet1.Cells[i, 11].Value = withBlock.ExpExclCnctTransfer;
						sprCG112A_Sheet1.Cells[i, 12].Value = withBlock.TotalDeductions;
						sprCG112A_Sheet1.Cells[i, 13].Value = withBlock.Balance;
						i += 1;
					}
				}
			}

			sprCG112A_Change(null, null);
			i = 0;
			if (! Information.IsNothing(ITR6.Schedule115AD) && ! Information.IsNothing(ITR6.Schedule115AD.Schedule115ADDtls))
			{
				foreach (var Schedule115ADDtlsJSon in ITR6.Schedule115AD.Schedule115ADDtls)
				{
					var withBlock = Schedule115ADDtlsJSon;
					if (i >= (sprCG115AD_Sheet1.RowCount - 1))
						sprCG115AD_Sheet1.RowCount += 1;
					sprCG115AD_Sheet1.Cells[i, 0].Value = withBlock.ShareOnOrBefore;
					sprCG115AD_Sheet1.Cells[i, 1].Text = withBlock.ISINCode;
					sprCG115AD_Sheet1.Cells[i, 2].Text = withBlock.ShareUnitName;
					sprCG115AD_Sheet1.Cells[i, 3].Value = withBlock.NumSharesUnits;
					sprCG115AD_Sheet1.Cells[i, 4].Value = withBlock.SalePricePerShareUnit;
					sprCG115AD_Sheet1.Cells[i, 5].Value = withBlock.TotSaleValue;
					sprCG115AD_Sheet1.Cells[i, 6].Value = withBlock.CostAcqWithoutIndx;
					sprCG115AD_Sheet1.Cells[i, 7].Value = withBlock.AcquisitionCost;
					sprCG115AD_Sheet1.Cells[i, 8].Value = withBlock.LTCGBeforelower6and11;
					sprCG115AD_Sheet1.Cells[i, 9].Value = withBlock.FairMktValuePerShareunit;
					sprCG115AD_Sheet1.Cells[i, 10].Value = withBlock.TotFairMktValueCapAst;
					sprCG115AD_Sheet1.Cells[i, 11].Value = withBlock.ExpExclCnctTransfer;
					sprCG115AD_Sheet1.Cells[i, 12].Value = withBlock.TotalDeductions;
					sprCG115AD_Sheet1.Cells[i, 13].Value = withBlock.Balance;
					i += 1;
				}
			}

			sprCG115AD_Change(null, null);
		}
	}
}

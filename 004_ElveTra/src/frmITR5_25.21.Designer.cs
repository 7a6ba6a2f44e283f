using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		private void sprITR2SchFAG_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string sStr = "";
			if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				sStr = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string sStr = "";
			if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				sStr = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string sStr = "";
			if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				sStr = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sStr, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprOI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[37, 4].Value);
			sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);
			sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);
			sprSchBP_Sheet1.Cells[54, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value);
			sprSchBP_Sheet1.Cells[55, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[94, 4].Value);

			sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);
			sprSchBP_Sheet1.Cells[85, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value);
		}

		private void ImportFromJson(string FileName)
		{
			BriteRex.API21.ITR5_25MainJson ObjITR5Json = new BriteRex.API21.ITR5_25MainJson();
			ObjITR5Json = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR5_25MainJson>(System.IO.File.ReadAllText(FileName));
			if (Information.IsNothing(ObjITR5Json.ITR.ITR5))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-5 Json file.");
				return;
			}
			
			BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportPartA_GEN1(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportPartA_GEN2(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportPARTA_BS(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportPartA_PL(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			if (!Information.IsNothing(ObjITR5Json.ITR.ITR5.PARTA_OI))
			{
				obj = ObjITR5Json.ITR.ITR5;
				ImportPartA_OI(ref obj);
				ObjITR5Json.ITR.ITR5 = obj;
			}

			obj = ObjITR5Json.ITR.ITR5;
			ImportPARTA_QD(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportVerification_HP(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleBP(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			if (!Information.IsNothing(ObjITR5Json.ITR.ITR5.ScheduleDPM))
			{
				obj = ObjITR5Json.ITR.ITR5;
				ImportScheduleDPM(ref obj);
				ObjITR5Json.ITR.ITR5 = obj;
			}

			if (!Information.IsNothing(ObjITR5Json.ITR.ITR5.ScheduleDOA))
			{
				obj = ObjITR5Json.ITR.ITR5;
				ImportScheduleDOA(ref obj);
				ObjITR5Json.ITR.ITR5 = obj;
			}

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleDEP_DCG(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleESR_OS(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportShortTermCapGain(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportLongTermCapGain(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			if (!Information.IsNothing(ObjITR5Json.ITR.ITR5.ScheduleCG))
			{
				obj = ObjITR5Json.ITR.ITR5;
				ImportScheduleCG(ref obj);
				ObjITR5Json.ITR.ITR5 = obj;
			}

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleVDA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleCYLA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleBFLA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleCFL(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleUD_10A_10AA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportSchedule80G_80GGA_80RA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportSchedule80GGC_80IAC_80LA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportSchedule80IA_80IB_80IC_80P(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleVIA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleAMT_AMTC(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportTPSA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleFSI_TR(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportScheduleFA(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportSchedule112A_115AD(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
			sprAdvanceTax_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
			sprTDS16A_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTDS26QB_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			sprTCS_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));

			obj = ObjITR5Json.ITR.ITR5;
			ImportPartB_TI(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;
			obj = ObjITR5Json.ITR.ITR5;
			ImportPartB_TTI(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

			obj = ObjITR5Json.ITR.ITR5;
			ImportSchedule115TD(ref obj);
			ObjITR5Json.ITR.ITR5 = obj;

		}
	}
}

using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		private void GenerateScheduleVIA(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
		{
			ITR2.ScheduleVIA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleVIAJson();
			ITR2.ScheduleVIA.UsrDeductUndChapVIA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson();
			if (Conversion.Val(txt80CAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C = (long)System.Math.Round(Conversion.Val(txt80CAmt.Text));
			}
			if (Conversion.Val(txt80CCCAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC = (long)System.Math.Round(Conversion.Val(txt80CCCAmt.Text));
			}
			if (Conversion.Val(txt80CCD1EmployeeAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)System.Math.Round(Conversion.Val(txt80CCD1EmployeeAmt.Text));
			}
			if (txtPRANNumber.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum = txtPRANNumber.Text;
			}
			if (Conversion.Val(txt80CCD1BAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B = (long)System.Math.Round(Conversion.Val(txt80CCD1BAmt.Text));
			}
			if (Conversion.Val(txt80CCD2EmployerAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer = (long)System.Math.Round(Conversion.Val(txt80CCD2EmployerAmt.Text));
			}
			if (Conversion.Val(txt80DAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D = (long)System.Math.Round(Conversion.Val(txt80DAmt.Text));
			}
			if (Conversion.Val(txt80DDAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD = (long)System.Math.Round(Conversion.Val(txt80DDAmt.Text));
			}
			if (Conversion.Val(cbo80DDBType.SelectedIndex) > 0)
			{
				if (cbo80DDBType.SelectedIndex > 0)
				{
					ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType = Conversion.Val(cbo80DDBType.SelectedIndex).ToString();
				}
			}
			if (Conversion.Val(txt80DDBAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB = (long)System.Math.Round(Conversion.Val(txt80DDBAmt.Text));
			}
			if (cbo80DDBDiseaseName.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Strings.Trim(cbo80DDBDiseaseName.Text.Split(':')[0]);
			}
			if (Conversion.Val(txt80EAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E = (long)System.Math.Round(Conversion.Val(txt80EAmt.Text));
			}
			if (Conversion.Val(txt80EEAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE = (long)System.Math.Round(Conversion.Val(txt80EEAmt.Text));
			}
			if (Conversion.Val(txt80EEAAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA = (long)System.Math.Round(Conversion.Val(txt80EEAAmt.Text));
			}
			if (Conversion.Val(txt80EEBAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB = (long)System.Math.Round(Conversion.Val(txt80EEBAmt.Text));
			}
			if (Conversion.Val(txt80GAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G = (long)System.Math.Round(Conversion.Val(txt80GAmt.Text));
			}
			if (Conversion.Val(txt80GGAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG = (long)System.Math.Round(Conversion.Val(txt80GGAmt.Text));
			}
			if (txt80GG10BAAckNo.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10BAAckNum = txt80GG10BAAckNo.Text;
			}
			if (Conversion.Val(txt80GGAAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA = (long)System.Math.Round(Conversion.Val(txt80GGAAmt.Text));
			}
			if (Conversion.Val(txt80GGCAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCAmt.Text));
			}
			if (Conversion.Val(txt80UAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U = (long)System.Math.Round(Conversion.Val(txt80UAmt.Text));
			}
			if (Conversion.Val(txt80RRBAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB = (long)System.Math.Round(Conversion.Val(txt80RRBAmt.Text));
			}
			if (Conversion.Val(txt80QQBAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB = (long)System.Math.Round(Conversion.Val(txt80QQBAmt.Text));
			}
			if (txtForm10CCDAckno.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum = txtForm10CCDAckno.Text;
			}
			if (txtForm10CCEAckno.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum = txtForm10CCEAckno.Text;
			}
			if (Conversion.Val(txt80TTAAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA = (long)System.Math.Round(Conversion.Val(txt80TTAAmt.Text));
			}
			if (Conversion.Val(txt80TTBAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB = (long)System.Math.Round(Conversion.Val(txt80TTBAmt.Text));
			}
			if (Conversion.Val(txt80CCHAmt.Text) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)System.Math.Round(Conversion.Val(txt80CCHAmt.Text));
			}
			ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)System.Math.Round(Conversion.Val(txtTotalDeduction.Text));
			ITR2.ScheduleVIA.DeductUndChapVIA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleVIAJson.DeductUndChapVIAJson();
			if (Conversion.Val(txt80CAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80C = (long)System.Math.Round(Conversion.Val(txt80CAllowable.Text));
			}
			if (Conversion.Val(txt80CCCAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC = (long)System.Math.Round(Conversion.Val(txt80CCCAllowable.Text));
			}
			if (Conversion.Val(txt80CCD1EmployeeAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)System.Math.Round(Conversion.Val(txt80CCD1EmployeeAllowable.Text));
			}
			if (Conversion.Val(txt80CCD1BAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B = (long)System.Math.Round(Conversion.Val(txt80CCD1BAllowable.Text));
			}
			if (Conversion.Val(txt80CCD2EmployerAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer = (long)System.Math.Round(Conversion.Val(txt80CCD2EmployerAllowable.Text));
			}
			if (Conversion.Val(txt80DAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80D = (long)System.Math.Round(Conversion.Val(txt80DAllowable.Text));
			}
			if (Conversion.Val(txt80DDAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD = (long)System.Math.Round(Conversion.Val(txt80DDAllowable.Text));
			}
			if (Conversion.Val(txt80DDBAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB = (long)System.Math.Round(Conversion.Val(txt80DDBAllowable.Text));
			}
			if (Conversion.Val(txt80EAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80E = (long)System.Math.Round(Conversion.Val(txt80EAllowable.Text));
			}
			if (Conversion.Val(txt80EEAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE = (long)System.Math.Round(Conversion.Val(txt80EEAllowable.Text));
			}
			if (Conversion.Val(txt80EEAAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA = (long)System.Math.Round(Conversion.Val(txt80EEAAllowable.Text));
			}
			if (Conversion.Val(txt80EEBAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB = (long)System.Math.Round(Conversion.Val(txt80EEBAllowable.Text));
			}
			if (Conversion.Val(txt80GAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80G = (long)System.Math.Round(Conversion.Val(txt80GAllowable.Text));
			}
			if (Conversion.Val(txt80GGAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG = (long)System.Math.Round(Conversion.Val(txt80GGAllowable.Text));
			}
			if (Conversion.Val(txt80GGAAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA = (long)System.Math.Round(Conversion.Val(txt80GGAAllowable.Text));
			}
			if (Conversion.Val(txt80GGCAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCAllowable.Text));
			}
			if (Conversion.Val(txt80UAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80U = (long)System.Math.Round(Conversion.Val(txt80UAllowable.Text));
			}
			if (Conversion.Val(txt80RRBAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB = (long)System.Math.Round(Conversion.Val(txt80RRBAllowable.Text));
			}
			if (Conversion.Val(txt80QQBAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB = (long)System.Math.Round(Conversion.Val(txt80QQBAllowable.Text));
			}
			if (Conversion.Val(txt80TTAAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA = (long)System.Math.Round(Conversion.Val(txt80TTAAllowable.Text));
			}
			if (Conversion.Val(txt80TTBAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB = (long)System.Math.Round(Conversion.Val(txt80TTBAllowable.Text));
			}
			if (Conversion.Val(txt80CCHAllowable.Text) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH = (long)System.Math.Round(Conversion.Val(txt80CCHAllowable.Text));
			}
			ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions = (long)System.Math.Round(Conversion.Val(txtTotalDeductionAllowable.Text));
			//'Sch80D Health
			if (cboNewTaxRegime.Text == "No")
			{
				ITR2.Schedule80D = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson();
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();
				//'Health Ins
				if (((cboSeniorCitizenFlag.Text) == "Yes"))
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
				}
				else if (((cboSeniorCitizenFlag.Text) == "No"))
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
				}
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)System.Math.Round(Conversion.Val(txtSelfAndFamily.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)System.Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)System.Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
				if (((cboParentsSeniorCitizenFlag.Text) == "Yes"))
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
				}
				else if (((cboParentsSeniorCitizenFlag.Text) == "No"))
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
				}
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)System.Math.Round(Conversion.Val(txtParents.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)System.Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)System.Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));
				if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
					for (int i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; i++)
					{
						BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtl = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
						Sch80DInsDtl.InsurerName = spr80DHealthIns1a_Sheet1.Cells[i, 0].Text;
						Sch80DInsDtl.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[i, 1].Text;
						Sch80DInsDtl.HealthInsAmt = (long)System.Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text));
						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(Sch80DInsDtl);
					}
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long)System.Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
				}
				if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
					for (int i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++)
					{
						BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtl = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
						Sch80DInsDtl.InsurerName = spr80DHealthIns1b_Sheet1.Cells[i, 0].Text;
						Sch80DInsDtl.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[i, 1].Text;
						Sch80DInsDtl.HealthInsAmt = (long)System.Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text));
						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtl);
					}
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long)System.Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
				}
				if (Conversion.Val(txtHlthInsPremParents.Text) > 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
					for (int i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++)
					{
						BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtl = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
						Sch80DInsDtl.InsurerName = spr80DHealthIns2a_Sheet1.Cells[i, 0].Text;
						Sch80DInsDtl.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[i, 1].Text;
						Sch80DInsDtl.HealthInsAmt = (long)System.Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text));
						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(Sch80DInsDtl);
					}
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
				}
				if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
					for (int i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; i++)
					{
						BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtl = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
						Sch80DInsDtl.InsurerName = spr80DHealthIns2b_Sheet1.Cells[i, 0].Text;
						Sch80DInsDtl.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[i, 1].Text;
						Sch80DInsDtl.HealthInsAmt = (long)System.Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text));
						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtl);
					}
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
				}
			}
		}
	}
}

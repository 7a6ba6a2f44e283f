using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        private void ImportScheduleVIA_80D(ref ITR2_24MainJson objJSon)
        {
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVIA))
            {
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0d)
                {
                    txt80CAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0d)
                {
                    txt80CCCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0d)
                {
                    txt80CCD1EmployeeAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0d)
                {
                    txt80CCD1BAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0d)
                {
                    txt80CCD2EmployerAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0d)
                {
                    txt80DAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0d)
                {
                    txt80DDAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0d)
                {
                    txt80DDBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB));
                    cbo80DDBType.SelectedIndex = checked((int)Math.Round(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType)));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0d)
                {
                    txt80EAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0d)
                {
                    txt80EEAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0d)
                {
                    txt80EEAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0d)
                {
                    txt80EEBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d)
                {
                    txt80GAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0d)
                {
                    txt80GGAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d)
                {
                    txt80GGAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d)
                {
                    txt80GGCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0d)
                {
                    txt80UAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0d)
                {
                    txt80RRBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0d)
                {
                    txt80QQBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0d)
                {
                    txt80TTAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0d)
                {
                    txt80TTBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0d)
                {
                    txt80CCHAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH));
                }

                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions));
                txt80CAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80C));
                txt80CCCAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC));
                txt80CCD1EmployeeAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE));
                txt80CCD1BAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B));
                txt80CCD2EmployerAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer));
                txt80DAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80D));
                txt80DDAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD));
                txt80DDBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB));
                txt80EAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80E));
                txt80EEAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE));
                txt80EEAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA));
                txt80EEBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB));
                txt80GAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80G));
                txt80GGAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG));
                txt80GGAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA));
                txt80GGCAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC));
                txt80UAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80U));
                txt80RRBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB));
                txt80QQBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB));
                txt80TTAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA));
                txt80TTBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB));
                txt80CCHAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH));
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions));
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80D))
            {
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                }

                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                }

                txtSelfAndFamily.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                }

                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                }

                txtParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                txtEligibleAmountOfDedn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }
    }
}

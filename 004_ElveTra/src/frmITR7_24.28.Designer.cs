using System;
using System.ComponentModel;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {

        private void sprDtlsEquityShareEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;
            }
        }

        private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;
            }
        }

        private void sprRegApprUnderITADtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprRegApprUnderITADtls_Sheet1.RowCount += 1;
            }
        }

        private void sprRegApprUnderOthITADtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprRegApprUnderOthITADtls_Sheet1.RowCount += 1;
            }
        }

        private void sprFirm_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFirm_Sheet1.RowCount += 1;
            }
        }

        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprUnlisted_Sheet1.RowCount += 1;
            }
        }

        private void sprBankForeign_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBankForeign_Sheet1.RowCount += 1;
            }
        }

        private void sprSchduleIE3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchduleIE3_Sheet1.RowCount += 1;
            }
        }

        private void sprSchduleIE4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchduleIE4_Sheet1.RowCount += 1;
            }
        }

        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSOther_Sheet1.RowCount += 1;
            }
        }

        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBusinessActivity_Sheet1.RowCount += 1;
            }
        }

        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRDetails_Sheet1.RowCount += 1;
            }
        }

        private void btnSchAI_Click(object sender, EventArgs e)
        {
            TabPage11.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();

            grbITRDetails.Visible = true;
            ITRDetailsTag = "AI_OthInc";
            ITRDetailsSheet();
        }

        private void cboReturnFurnished_SelectedIndexChanged(object sender, EventArgs e)
        {
            ListExemptionClaimed(cboReturnFurnished.Text);
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
        }

        private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearUC;
        }

        private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsEquityShareEndPrvYr;
        }

        private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearUC;
        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strText = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strText = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }


        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strText = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strText = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }


        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strText = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strText = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprExmpIncomeUS1021_MouseHover(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmpIncomeUS1021;
        }

        private void sprExmptIncomeUS1023C_MouseHover(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmptIncomeUS1023C;
        }


        private void txtFMVTotTrustInst_TextChanged(object sender, EventArgs e)
        {
            txtNetValAsst.Text = Conversions.ToString(Conversion.Val(txtFMVTotTrustInst.Text) - Conversion.Val(txtLessTotLiaTrustInst.Text));
        }

        private void txtFMVAsstAcqrdRfrdSec101_TextChanged(object sender, EventArgs e)
        {
            txtFMVTotal.Text = Conversions.ToString(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text) + Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text) + Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
        }

        private void txtNetValAsst_TextChanged(object sender, EventArgs e)
        {
            txtAccretedIncomeSection115TD.Text = Conversions.ToString(Conversion.Val(txtNetValAsst.Text) - Conversion.Val(txtFMVTotal.Text) - Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
        }

        private void txtAddIncPay115TDMarginalRate_TextChanged(object sender, EventArgs e)
        {
            txtAddIncIntstPayb.Text = Conversions.ToString(Conversion.Val(txtAddIncPay115TDMarginalRate.Text) + Conversion.Val(txtInterestPayable115TE.Text));
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAb_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprSchITR2FAb_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprSchITR2FAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprSchITR2FAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprSchITR2FAD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprSchITR2FAD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprSchITR2FAE_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprSchITR2FAE_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprSchITR2FAF_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprSchITR2FAF_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprSchITR2FAG_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }

        private void sprSchITR2FAG_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }


        private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            var loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (short PI = 0; PI <= loopTo; PI++)
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[PI, 1].Value));
        }

        private void sprSch115TDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTaxIntstPaid.Text = Conversions.ToString(0);
            var loopTo = (short)(sprSch115TDetail_Sheet1.NonEmptyRowCount - 1);
            for (short PI = 0; PI <= loopTo; PI++)
                txtTaxIntstPaid.Text = Conversions.ToString(Conversion.Val(txtTaxIntstPaid.Text) + Conversion.Val(sprSch115TDetail_Sheet1.Cells[PI, 4].Value));
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }

        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        private void txtAggregateBTI17_TextChanged(object sender, EventArgs e)
        {
            if (blnMMR)
            {
                Applicability_PartBTIB1();
            }
        }


        private bool GenerateJSon(string strFileName)
        {
            bool GenerateJSon = default;
            var objJSONOutput = new BriteRex.API21.ITR7_24MainJson();
            objJSONOutput.ITR = new BriteRex.API21.ITR7_24MainJson.ITRJson();
            objJSONOutput.ITR.ITR7 = new BriteRex.API21.ITR7_24MainJson.ITR7Json();
            objJSONOutput.ITR.ITR7.CreationInfo = new BriteRex.API21.ITR7_24MainJson.ITR7Json.CreationInfoJson();
            objJSONOutput.ITR.ITR7.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            objJSONOutput.ITR.ITR7.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            objJSONOutput.ITR.ITR7.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            objJSONOutput.ITR.ITR7.CreationInfo.JSONCreationDate = DateTime.Today.ToString("yyyy-MM-dd");
            if (Operators.CompareString(Strings.Trim(txtIntermediaryCity.Text), "", false) != 0)
            {
                objJSONOutput.ITR.ITR7.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }
            else
            {
                objJSONOutput.ITR.ITR7.CreationInfo.IntermediaryCity = "Delhi";
            }
            objJSONOutput.ITR.ITR7.CreationInfo.Digest = "-";
            objJSONOutput.ITR.ITR7.Form_ITR7 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.Form_ITR7Json();
            objJSONOutput.ITR.ITR7.Form_ITR7.FormName = "ITR-7";
            objJSONOutput.ITR.ITR7.Form_ITR7.Description = "Enter details of IT return form";
            objJSONOutput.ITR.ITR7.Form_ITR7.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            objJSONOutput.ITR.ITR7.Form_ITR7.SchemaVer = "Ver1.0";
            objJSONOutput.ITR.ITR7.Form_ITR7.FormVer = "Ver1.0";
            var objITR7 = objJSONOutput.ITR.ITR7;
            GeneratePartA_GEN1(ref objITR7);
            GeneratePartA_GEN2(ref objITR7);
            GenerateSchedule_I_D_J(ref objITR7);
            GeneratePatA_BS(ref objITR7);
            GenerateSchedule_R(ref objITR7);
            GenerateSchedule_LA_ET_VC(ref objITR7);
            GenerateSchedule_AI_ER_EC(ref objITR7);
            GenerateSchedule_A(ref objITR7);
            GenerteScheduleIE_1_2_3_4(ref objITR7);
            GenerteScheduleHP(ref objITR7);
            GenerteScheduleCG(ref objITR7);
            GenerateScheduleVDA(ref objITR7);
            GenerateScheduleOS(ref objITR7);
            GenerateScheduleOA(ref objITR7);
            GenerateScheduleBP(ref objITR7);
            GenerateScheduleCYLA(ref objITR7);
            GenerateSchedulePTI(ref objITR7);
            GenerateSchedule115TD_SI(ref objITR7);
            GenerateSchedule115BBI(ref objITR7);
            GenerateScheduleFSI(ref objITR7);
            GenerateSchedule_TR1_FA(ref objITR7);
            GenerateScheduleSH(ref objITR7);
            GenerteScheduleBTI_BTII(ref objITR7);
            GenerateSchedule_IT_TDS2_TDS3_TCS(ref objITR7);
            Verification(ref objITR7);
            objJSONOutput.ITR.ITR7 = objITR7;
            var converter = new BriteRex.API21.DoubleFormatConverter();
            string output = Newtonsoft.Json.JsonConvert.SerializeObject(objJSONOutput, converter);
            File.WriteAllText(strFileName, output);
            if (blnSaveReturn == false)
            {
                TPITRMod1.ConvertJSONToString(strFileName, 7);
            }
            else
            {
                GenerateJSon = true;
            }
            return GenerateJSon;
        }
    }
}

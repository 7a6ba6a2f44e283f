using System;
using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private string strFileName;
        private bool blnMMR;

        private void sprDtlsEquityShareEndPrvYr_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with40 = sprDtlsEquityShareEndPrvYr_Sheet1;
                _with40.RowCount = _with40.RowCount + 1;
            }
        }

        private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with41 = sprSHDtlsAnyTimePrevYearUC_Sheet1;
                _with41.RowCount = _with41.RowCount + 1;
            }
        }

        private void sprRegApprUnderITADtls_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with42 = sprRegApprUnderITADtls_Sheet1;
                _with42.RowCount = _with42.RowCount + 1;
            }
        }

        private void sprRegApprUnderOthITADtls_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with43 = sprRegApprUnderOthITADtls_Sheet1;
                _with43.RowCount = _with43.RowCount + 1;
            }
        }

        private void sprFirm_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with44 = sprFirm_Sheet1;
                _with44.RowCount = _with44.RowCount + 1;
            }
        }

        private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with45 = sprUnlisted_Sheet1;
                _with45.RowCount = _with45.RowCount + 1;
            }
        }

        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with46 = sprBankForeign_Sheet1;
                _with46.RowCount = _with46.RowCount + 1;
            }
        }

        private void sprSchduleIE3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with47 = sprSchduleIE3_Sheet1;
                _with47.RowCount = _with47.RowCount + 1;
            }
        }

        private void sprSchduleIE4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with48 = sprSchduleIE4_Sheet1;
                _with48.RowCount = _with48.RowCount + 1;
            }
        }

        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with49 = sprOSOther_Sheet1;
                _with49.RowCount = _with49.RowCount + 1;
            }
        }

        private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with50 = sprBusinessActivity_Sheet1;
                _with50.RowCount = _with50.RowCount + 1;
            }
        }

        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with51 = sprITRDetails_Sheet1;
                _with51.RowCount = _with51.RowCount + 1;
            }
        }

        private void btnSchAI_Click(object sender, System.EventArgs e)
        {
            TabPage11.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = "AI_OthInc";
            ITRDetailsSheet();
        }

        private void cboReturnFurnished_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            ListExemptionClaimed(cboReturnFurnished.Text);
        }

        private void txtGrossTaxLiability_TextChanged(object sender, System.EventArgs e)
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

        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprExmpIncomeUS1021_MouseHover(object sender, System.EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmpIncomeUS1021;
        }

        private void sprExmptIncomeUS1023C_MouseHover(object sender, System.EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmptIncomeUS1023C;
        }

        private void txtFMVTotTrustInst_TextChanged(object sender, System.EventArgs e)
        {
            txtNetValAsst.Text = Conversions.ToString(Conversion.Val(txtFMVTotTrustInst.Text) - Conversion.Val(txtLessTotLiaTrustInst.Text));
        }

        private void txtFMVAsstAcqrdRfrdSec101_TextChanged(object sender, System.EventArgs e)
        {
            txtFMVTotal.Text = Conversions.ToString(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text) + Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text) + Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
        }

        private void txtNetValAsst_TextChanged(object sender, System.EventArgs e)
        {
            txtAccretedIncomeSection115TD.Text = Conversions.ToString(Conversion.Val(txtNetValAsst.Text) - Conversion.Val(txtFMVTotal.Text) - Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
        }

        private void txtAddIncPay115TDMarginalRate_TextChanged(object sender, System.EventArgs e)
        {
            txtAddIncIntstPayb.Text = Conversions.ToString(Conversion.Val(txtAddIncPay115TDMarginalRate.Text) + Conversion.Val(txtInterestPayable115TE.Text));
        }

        private void sprSchITR2FAA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAb_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprSchITR2FAb_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprSchITR2FAC_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprSchITR2FAC_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprSchITR2FAD_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprSchITR2FAD_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprSchITR2FAE_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprSchITR2FAE_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprSchITR2FAF_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprSchITR2FAF_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprSchITR2FAG_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }

        private void sprSchITR2FAG_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprSchITR2FA2_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            var loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
        }

        private void sprSch115TDetail_Change(object sender, ChangeEventArgs e)
        {
            txtTaxIntstPaid.Text = Conversions.ToString(0);
            var loopTo = (short)(sprSch115TDetail_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTaxIntstPaid.Text = Conversions.ToString(Conversion.Val(txtTaxIntstPaid.Text) + Conversion.Val(sprSch115TDetail_Sheet1.Cells[i, 4].Value));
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

        private void txtAggregateBTI17_TextChanged(object sender, System.EventArgs e)
        {
            if (blnMMR)
            {
                Applicability_PartBTIB1();
            }
        }

        private bool GenerateJSon(string strFileName)
        {
            bool returnValue = default;
            BriteRex.API21.ITR7_26MainJson objJSonResp = new BriteRex.API21.ITR7_26MainJson();
            objJSonResp.ITR = new BriteRex.API21.ITR7_26MainJson.ITRJson();
            objJSonResp.ITR.ITR7 = new BriteRex.API21.ITR7_26MainJson.ITR7Json();
            objJSonResp.ITR.ITR7.CreationInfo = new BriteRex.API21.ITR7_26MainJson.ITR7Json.CreationInfoJson();
            objJSonResp.ITR.ITR7.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            objJSonResp.ITR.ITR7.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            objJSonResp.ITR.ITR7.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            objJSonResp.ITR.ITR7.CreationInfo.JSONCreationDate = DateTime.Today.ToString("yyyy-MM-dd");
            if (!string.IsNullOrEmpty(Strings.Trim(txtIntermediaryCity.Text)))
            {
                objJSonResp.ITR.ITR7.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }
            else
            {
                objJSonResp.ITR.ITR7.CreationInfo.IntermediaryCity = "Delhi";
            }

            objJSonResp.ITR.ITR7.CreationInfo.Digest = "-";
            objJSonResp.ITR.ITR7.Form_ITR7 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Form_ITR7Json();
            objJSonResp.ITR.ITR7.Form_ITR7.FormName = "ITR-7";
            objJSonResp.ITR.ITR7.Form_ITR7.Description = "Enter details of IT return form";
            objJSonResp.ITR.ITR7.Form_ITR7.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            objJSonResp.ITR.ITR7.Form_ITR7.SchemaVer = "Ver1.0";
            objJSonResp.ITR.ITR7.Form_ITR7.FormVer = "Ver1.0";
            var _with52 = objJSonResp.ITR;
            BriteRex.API21.ITR7_26MainJson.ITR7Json _with53 = _with52.ITR7;
            GeneratePartA_GEN1(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GeneratePartA_GEN2(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_I_D_J(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GeneratePatA_BS(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_R(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_LA_ET_VC(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_AI_ER_EC(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_A(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerteScheduleIE_1_2_3_4(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerteScheduleHP(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerteScheduleCG(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleVDA(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleOS(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleOA(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleBP(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleCYLA(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedulePTI(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule115TD_SI(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule115BBI(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleFSI(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_TR1_FA(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateScheduleSH(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerteScheduleBTI_BTII(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            GenerateSchedule_IT_TDS2_TDS3_TCS(ref _with53);
            _with52.ITR7 = _with53;
            _with53 = _with52.ITR7;
            Verification(ref _with53);
            _with52.ITR7 = _with53;
            var converters = new Newtonsoft.Json.JsonConverter[] { new BriteRex.API21.DoubleFormatConverter() };
            var json = Newtonsoft.Json.JsonConvert.SerializeObject(objJSonResp, converters);
            System.IO.File.WriteAllText(strFileName, json);
            if (blnSaveReturn == false)
            {
                TPITRMod1.ConvertJSONToString(strFileName, 7);
            }
            else
            {
                returnValue = true;
            }

            return returnValue;
        }
    }
}

using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        private void ImportScheduleCYLA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int rw;
            rw = 1;

            if (Information.IsNothing(ITR3.ScheduleCYLA.Salary) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.HP) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.BusProfExclSpecProf) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff);
            }


            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.SpeculativeInc) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrAfterSetOff);
            }


            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.SpecifiedInc) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.STCG20Per) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.STCG30Per) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.STCGAppRate) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.STCGDTAARate) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.LTCG12_5Per) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.LTCGDTAARate) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.OthSrcExclRaceHorse) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.OthSrcRaceHorse) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }

            rw++;
            if (Information.IsNothing(ITR3.ScheduleCYLA.IncOSDTAA) == false)
            {

                sprCurrYearSetoff_Sheet1.Cells[rw, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[rw, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[rw, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
            }

            sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotHPlossCurYr ));
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotBusLoss));
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));

            if (Information.IsNothing(ITR3.ScheduleCYLA.TotalLossSetOff) == false)
            {
                sprCurrYearSetoff_Sheet1.Cells[15, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[15, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                sprCurrYearSetoff_Sheet1.Cells[15, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
            }

            sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));

        }

        private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
        {
            if (ChkMaxMin.Checked == true)
                MaximiseSpread(sprLTCGLand);
            else
                MinimisedSprad(sprLTCGLand);

        }

        private void sprLTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }

        private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null , null );
            sprSetoffBfLosses_Change(null , null );

        }

        private void sprBfCfLosses_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {

        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCGSetOffLOsses_Change(null, null);
        }

        private void spr80cccPensionfund_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short rw;
            txtTot80CCC.Text = "";
            for (rw = 0; rw <= (short)(spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1); rw++)
                txtTot80CCC.Text = Conversions.ToString(Conversion.Val(txtTot80CCC.Text) + Conversion.Val(spr80cccPensionfund_Sheet1.Cells[rw, 2].Value));
        }

        private void spr80cccPensionfund_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true) spr80cccPensionfund_Sheet1.RowCount++;
        }

        private void spr80cccPensionfund_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80cccPensionfund;
        }

        private void sprSTCG4_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {

        }

        private void sprPRANNo_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true) sprPRANNo_Sheet1.RowCount++;
        }

        private void sprPRANNo_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPRANNo;
        }

        private void txtAuditorName_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            TPITRMod1.strsql = "select * from Master where Description='Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                mskAudFrmPAN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[0]["Col4"]), "", dt.Rows[0]["Col4"]));
                txtAuditorNameProprietorshipFirm.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[0]["Col5"]), "", dt.Rows[0]["Col5"]));
            }
        }

        private void txtAadharNo_TextChanged(object sender, EventArgs e)
        {
            txtAadharNo.Text = System.Text.RegularExpressions.Regex.Replace(txtAadharNo.Text, "[^\\d]", "");

            if (txtAadharNo.Text.Length > 12) { txtAadharNo.Text = txtAadharNo.Text.Substring(0, 12); }
            txtAadharNo.SelectionStart = txtAadharNo.Text.Length;
        }

        private void Label258_Click(object sender, EventArgs e)
        {

        }

        private bool blnRefDPM;
        private void btnDPM_Click(object sender, EventArgs e)
        {
            blnRefDPM = true;
            sprDPM_Change(null, null);
            blnRefDPM = false;
            sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[14, 2].Value);
            sprSchBP_Change(null, null);
            TPITRMod1.ShowMessage("DPM Calculation done.");
        }
        private bool blnRecalculate87ARebate;
        private void btnRecal87A_Click(object sender, EventArgs e)
        {
            if (blnRecalculate87ARebate == false && string.CompareOrdinal(TPITRMod1.strAY, "2026-27") >= 0 && Conversion.Val(txtRebate87A.Text) > 0 )
            {
                double dblAI = 0;
                if (Conversion.Val(txtAggregateIncome.Text) > 0 && Conversion.Val(txtNormalRateTax.Text) > 0)
                {
                    if (Conversion.Val(txtAggregateIncome.Text) > 1200000 && Conversion.Val(txtAggregateIncome.Text) < 1275000 )
                    {
                        dblAI = Conversion.Val(txtAggregateIncome.Text) - 1200000;
                        txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) - dblAI);

                        if (Conversion.Val(txtRebate.Text) > 0)
                        {
                            txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtRebate87A.Text) - Conversion.Val(txtRebate.Text));
                        }
                        if (Conversion.Val(txtRebate87A.Text) < 0)
                        {
                            txtRebate87A.Text = Conversions.ToString(0);
                        }
                        blnRecalculate87ARebate = true;

                    }
                }
            }
        }

        private void cboSubResident_SelectedIndexChanged(object sender, EventArgs e)
        {

        }

        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (string.CompareOrdinal(cboStatus.Text, "HUF") != 0)
            {
                cboSubResident.Enabled = true;

            }
            else
            {
                cboSubResident.Text = "";
                cboSubResident.Enabled = false;
            }
        }
        private void txtCity_TextChanged(object sender, EventArgs e)
        {
            txtVerificationCity.Text = txtCity.Text;
        }
    }
}

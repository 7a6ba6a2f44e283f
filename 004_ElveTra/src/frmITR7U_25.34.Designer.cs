using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        private void txtIncomeChargeable11B_TextChanged(object sender, EventArgs e)
        {
            txtTotalAddition.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text) + Conversion.Val(txtIncomeExemptionUs11.Text) + Conversion.Val(txtIncomeChargeableUs12.Text) + Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text) + Conversion.Val(txtAmtExemption11D2017.Text) + Conversion.Val(txtIncExp3BUS80G.Text) + Conversion.Val(txtIncExp1BUS80G.Text) + Conversion.Val(txtExmpnotallowIT.Text));
            txtIncCharge115BBI.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text));
        }

        private void txtAmtDeemedToBeApplied_TextChanged(object sender, EventArgs e)
        {
            txtTotalDed.Text = Conversions.ToString(Conversion.Val(txtAmtApplied.Text) + Conversion.Val(txtRepaymentOfLoan.Text) + Conversion.Val(txtAmtAppliedSpecifiedMode.Text) + Conversion.Val(txtAmtDeemedToBeApplied.Text) + Conversion.Val(txtAmtAccumulatedAmtTotal.Text) + Conversion.Val(txtAmtAccumulated112.Text));
        }

        private void txtBusinessTrustIncome_TextChanged(object sender, EventArgs e)
        {
            double num = Conversion.Val(txtCorpusNotExemption.Text) - Conversion.Val(txtTotalDed.Text);
            if ((num < 0d))
            {
                double val = 0d;
                num = Conversion.Val(val);
            }

            txt7Total.Text = Conversions.ToString(num + Conversion.Val(txtTotalAddition.Text) + Conversion.Val(txtBusinessTrustIncome.Text));
            if ((Conversion.Val(txt7Total.Text) < 0d))
            {
                txt7Total.Text = Conversions.ToString((double)0);
            }
        }

        private void sprVDA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprVDA_Change(null, null);
        }

        private void chkAuto6_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAuto6.Checked == true)
            {
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(Math.Round(Conversion.Val(txtIncomeHeldUnderTrust.Text) * 0.15d));
            }
            else
            {
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(0);
            }
        }

        private void sprSchjA2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                sprSchjA2_Sheet1.RowCount = checked(sprSchjA2_Sheet1.RowCount + 1);
            }
        }

        private void sprschJB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                sprschJB_Sheet1.RowCount = checked(sprschJB_Sheet1.RowCount + 1);
            }
        }

        private void txtAccumulate15_TextChanged(object sender, EventArgs e)
        {
            spr115BBI_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text));
        }

        private void txtTotAmountNotAppliedCurrAY_TextChanged(object sender, EventArgs e)
        {
            spr115BBI_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
        }

        private void txtPartB33ix_TextChanged(object sender, EventArgs e)
        {
            txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(txtPartB33i.Text) + Conversion.Val(txtPartB33ii.Text) + Conversion.Val(txtPartB33iii.Text) + Conversion.Val(txtPartB33iv.Text) + Conversion.Val(txtPartB33v.Text) + Conversion.Val(txtPartB33vi.Text) + Conversion.Val(txtPartB33vii.Text) + Conversion.Val(txtPartB33viii.Text) + Conversion.Val(txtPartB33ix.Text));
        }

        private void txtPartB34v_TextChanged(object sender, EventArgs e)
        {
            txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(txtPartB34i.Text) + Conversion.Val(txtPartB34ii.Text) + Conversion.Val(txtPartB34iii.Text) + Conversion.Val(txtPartB34iv.Text) + Conversion.Val(txtPartB34v.Text) + Conversion.Val(txtIncTaxAct.Text));
        }

        private void txtPartB35_TextChanged(object sender, EventArgs e)
        {
            double num = Conversion.Val(txtPartB31.Text) - Conversion.Val(txtPartB32.Text) + Conversion.Val(txttotalPartB33x.Text);
            if ((num > 0d))
            {
                txtSumPartB36.Text = Conversions.ToString(num + Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
            else
            {
                txtSumPartB36.Text = Conversions.ToString(Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
        }

        private void txtT3STCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(txtT3STCGApp.Text) + Conversion.Val(txtT3STCG15Per.Text) + Conversion.Val(txtT3STCG30Per.Text) + Conversion.Val(txtT3STCGDTAA.Text) + Conversion.Val(txtT3STCG20Per.Text));
            if ((Conversion.Val(txtPartB37iiia.Text) < 0d))
            {
                txtPartB37iiia.Text = Conversions.ToString((double)0);
            }
        }

        private void txtT3LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(txtT3LTCG10Per.Text) + Conversion.Val(txtT3LTCG20Per.Text) + Conversion.Val(txtT3LTCGDTAA.Text) + Conversion.Val(txtT3LTCG125Per.Text));
            if ((Conversion.Val(txtPartB37iiib.Text) < 0d))
            {
                txtPartB37iiib.Text = Conversions.ToString((double)0);
            }
        }

        private void txtPartB37iiib_TextChanged(object sender, EventArgs e)
        {
            txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(txtPartB37iiia.Text) + Conversion.Val(txtPartB37iiib.Text));
            if ((Conversion.Val(txtPartB37iiic.Text) < 0d))
            {
                txtPartB37iiic.Text = Conversions.ToString((double)0);
            }
        }

        private void txtPartB37iv_TextChanged(object sender, EventArgs e)
        {
            txtPartB37v.Text = Conversions.ToString(Conversion.Val(txtPartB37i.Text) + Conversion.Val(txtPartB37ii.Text) + Conversion.Val(txtPartB37iiie.Text) + Conversion.Val(txtPartB37iv.Text));
        }

        private void txtPartB38_TextChanged(object sender, EventArgs e)
        {
            txtPartB39.Text = Conversions.ToString(Conversion.Val(txtSumPartB36.Text) + Conversion.Val(txtPartB37v.Text) - Conversion.Val(txtPartB38.Text));
        }

        private void txtPartB312_TextChanged(object sender, EventArgs e)
        {
            txtPartB313.Text = Conversions.ToString(Conversion.Val(txtPartB39.Text) - Conversion.Val(txtPartB310.Text) - Conversion.Val(txtPartB311.Text) - Conversion.Val(txtPartB312.Text));
        }

        private void sprVDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprSchIA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIA;
        }

        private void sprSchDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchDA;
        }
        private void txtCorpusDonationUS80G_TextChanged_1(object sender, EventArgs e)
        {
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                val = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                val = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(val, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(val, "-")[1]);
            }
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void txtFCorpusFundDonationOther80G2b_TextChanged(object sender, EventArgs e)
        {
            txtFCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text) + Conversion.Val(txtFCorpusFundDonationUS80G2b.Text));
        }

        private void sprSchduleIE4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIE4GrossAnnualReceipt.Text = Conversions.ToString(0);
            int loopTo = checked(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(Conversion.Val(txtIE4GrossAnnualReceipt.Text) + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Text));
        }

        private void sprFirm_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprFirm);
        }

        private void sprFirm_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprFirm);
        }

        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        private void btnimport10bb_Click(object sender, EventArgs e)
        {
            var openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            openFileDialog1.DefaultExt = ".json";
            openFileDialog1.Filter = "json File (*.json)|*.json";
            if ((openFileDialog1.ShowDialog() != System.Windows.Forms.DialogResult.Cancel))
            {
                ImportJson10bb((string)openFileDialog1.FileName);
                System.Windows.Forms.MessageBox.Show("Import Json Successfully");
                Sprform10bb_Change(null, null);
            }
        }

        private void ImportJson10bb(string FileName)
        {
            string JsonText = System.IO.File.ReadAllText(FileName);
            BriteRex.API21.FORM10BB23MainWithMetaDataJson.Form10BB23MainJson Form10bbJson;
            if ((JsonText.Contains("filingType")))
            {
                var objJsonBase = new BriteRex.API21.FORM10BB23MainWithMetaDataJson();
                Form10bbJson = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10BB23MainWithMetaDataJson>(JsonText).data;
                if ((Form10bbJson == null))
                {
                    Form10bbJson = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(JsonText);
                    if ((Form10bbJson == null))
                    {
                        return;
                    }
                }
            }
            else
            {
                Form10bbJson = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(JsonText);
                if ((Form10bbJson == null))
                {
                    return;
                }
            }

            Sprform10bb_Sheet1.Cells[0, 5].Value = Form10bbJson.form10bbnewApplIncDonFundA;
            Sprform10bb_Sheet1.Cells[1, 5].Value = Form10bbJson.form10bbnewApplIncDonFundB;
            Sprform10bb_Sheet1.Cells[2, 5].Value = Form10bbJson.form10bbnewApplIncDonFundC;
            Sprform10bb_Sheet1.Cells[3, 5].Value = Form10bbJson.form10bbnewApplIncDonFundD;
            Sprform10bb_Sheet1.Cells[4, 5].Value = Form10bbJson.form10bbnewApplIncDonFundE;
            Sprform10bb_Sheet1.Cells[5, 5].Value = Form10bbJson.form10bbnewApplIncDonFundF;
            Sprform10bb_Sheet1.Cells[6, 5].Value = Form10bbJson.form10bbnewApplDisAmount;
            Sprform10bb_Sheet1.Cells[7, 5].Value = Form10bbJson.form10bbnewAplIncAutoAmtB;
            Sprform10bb_Sheet1.Cells[8, 5].Value = Form10bbJson.form10bbnewApplIncDonFundI;
            Sprform10bb_Sheet1.Cells[9, 5].Value = Form10bbJson.form10bbnewApplIncDonFundJ;
            Sprform10bb_Sheet1.Cells[10, 5].Value = Form10bbJson.form10bbnewApplIncDonFundK;
            Sprform10bb_Sheet1.Cells[0, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value);
            Sprform10bb_Sheet1.Cells[1, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value);
            Sprform10bb_Sheet1.Cells[2, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value);
            Sprform10bb_Sheet1.Cells[3, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value);
            Sprform10bb_Sheet1.Cells[4, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value);
            Sprform10bb_Sheet1.Cells[5, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value);
            Sprform10bb_Sheet1.Cells[6, 3].Value = Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
            Sprform10bb_Sheet1.Cells[7, 3].Value = Conversion.Val(txtAmtExemption11D2017.Text);
            Sprform10bb_Sheet1.Cells[8, 3].Value = Conversion.Val(txtAmtDeemedToBeApplied.Text);
            Sprform10bb_Sheet1.Cells[9, 3].Value = Conversion.Val(txtAmtAccumulated112.Text);
            Sprform10bb_Sheet1.Cells[10, 3].Value = Conversion.Val(txtAmtAccumulatedAmtTotal.Text);

            Sprform10bb_Sheet1.Cells[11, 5].Value = Form10bbJson.form10bbnewAnnAmt;
            Sprform10bb_Sheet1.Cells[12, 5].Value = Form10bbJson.form10bbnewIncomeAccAmt;
            Sprform10bb_Sheet1.Cells[13, 5].Value = Form10bbJson.form10bbnewDeemedIncAmt;
            Sprform10bb_Sheet1.Cells[14, 5].Value = Form10bbJson.form10bbnewEarlierInc;
            Sprform10bb_Sheet1.Cells[15, 5].Value = Form10bbJson.form10bbnewAplCorpus;
            Sprform10bb_Sheet1.Cells[16, 5].Value = Form10bbJson.form10bbnewBrrFund;
            Sprform10bb_Sheet1.Cells[17, 5].Value = Form10bbJson.form10bbnewAplAnyOthr;
            Sprform10bb_Sheet1.Cells[18, 5].Value = Form10bbJson.form10bbnewApplInvAmount;
            Sprform10bb_Sheet1.Cells[19, 5].Value = Form10bbJson.form10bbnewApplRepayAmount;

            Sprform10bb_Sheet1.Cells[11, 3].Value = Conversion.Val(txtIncomeExemptionUs11.Text);
            Sprform10bb_Sheet1.Cells[12, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value);
            Sprform10bb_Sheet1.Cells[13, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value);
            Sprform10bb_Sheet1.Cells[14, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value);
            Sprform10bb_Sheet1.Cells[15, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value);
            Sprform10bb_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value);
            Sprform10bb_Sheet1.Cells[17, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value);
            Sprform10bb_Sheet1.Cells[18, 3].Value = Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
            Sprform10bb_Sheet1.Cells[19, 3].Value = Conversion.Val(txtRepaymentOfLoan.Text);
        }

        private void Sprform10bb_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;
            var loopTo = checked((short)(Sprform10bb_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; (i <= loopTo); i = checked((short)unchecked(i + 1)))
            {
                if (Conversions.ToBoolean(Operators.NotObject(Operators.CompareObjectEqual(Sprform10bb_Sheet1.Cells[(int)i, 3].Value, Sprform10bb_Sheet1.Cells[(int)i, 5].Value, false))))
                {
                    Sprform10bb_Sheet1.Rows[(int)i].BackColor = System.Drawing.Color.LightPink;
                }
                else
                {
                    Sprform10bb_Sheet1.Rows[(int)i].BackColor = System.Drawing.Color.White;
                }
            }
        }

        private void btnimport10b_Click(object sender, EventArgs e)
        {
            var openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            openFileDialog1.DefaultExt = ".json";
            openFileDialog1.Filter = "json File (*.json)|*.json";
            if ((openFileDialog1.ShowDialog() != System.Windows.Forms.DialogResult.Cancel))
            {
                ImportJson10b((string)openFileDialog1.FileName);
                System.Windows.Forms.MessageBox.Show("Import Json Successfully");
            }
        }
    }
}

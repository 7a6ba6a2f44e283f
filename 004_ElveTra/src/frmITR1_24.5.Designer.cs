using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
        private void ComputationDetails()
        {
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Microsoft.VisualBasic.Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);

            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(this.txtSalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHouseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(this.txtOtherIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 0;

            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(this.txtTotalDeduction.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(this.txtTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);

            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(this.txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(this.txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(this.txtAdvTaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(this.txtSATaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(this.txtTotalTaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(this.txtTaxPayable.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(this.txtRefund.Text);

            if (this.dtTaxDetails.Rows.Count > 0)
            {
                long totTax = 0L;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SalIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["HPIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["BussIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpeculationProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG111A"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG30"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCGOther"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG10"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG20"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["OthIncome"]))));
                // Add Clubbing income to OthIncome 
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["ClubbingIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["CasualIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));

                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TaxPlusCess"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TaxPlusCess"]))));

                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(this.dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                long tdsFrmMD = 0L;
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                tdsFrmMD = checked((long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - tdsFrmMD;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = tdsFrmMD;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                totTax = checked((long)System.Math.Round(Conversion.Val(this.dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                totTax = checked((long)System.Math.Round(totTax + Conversion.Val(this.dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = totTax;
                double taxPay = 0;
                taxPay = Conversion.Val(this.dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(taxPay >= 0d, taxPay, 0));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(taxPay <= 0d, taxPay, 0));
            }

            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 20d)
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 20d)
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            bool blnVal = false;
            for (short i = 0, loopTo = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                if (i == 17)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.Red;
                        blnVal = true;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.Red;
                        blnVal = true;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.Red;
                    blnVal = true;
                }
            }

            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + Conversion.Val(this.txtExemptOth.Text).ToString() + Constants.vbCrLf;
            if (Conversion.Val(this.txtRelief89.Text) > 0d)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online.";
            }

            // if my assessee has opt for 89A to visible Msg box
            blnVal = false;
            {
                int c = this.sprOS_Sheet1.NonEmptyRowCount - 1;
                this.i = 0;
                while (this.i <= c)
                {
                    if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[this.i, 0].Value, "89A", false))
                    {
                        blnVal = true;
                    }

                    this.i = checked(this.i + 1);
                }

                if (Conversion.Val(this.txtSalNotified89A.Text) != 0d | Conversion.Val(this.txtIncreliefus89A.Text) != 0d | Conversion.Val(this.txtIncreliefus89AOS.Text) != 0d | blnVal)
                {
                    My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
                }
            }
        }

        private void ClearForm()
        {
            this.sprDeduction_Sheet1.ClearRange(0, 0, this.sprDeduction_Sheet1.NonEmptyRowCount, this.sprDeduction_Sheet1.NonEmptyColumnCount, true);
            this.sprTDS16AB_Sheet1.ClearRange(0, 0, this.sprTDS16AB_Sheet1.NonEmptyRowCount, this.sprTDS16AB_Sheet1.NonEmptyColumnCount, true);
            this.sprTDS16A_Sheet1.ClearRange(0, 0, this.sprTDS16A_Sheet1.NonEmptyRowCount, this.sprTDS16A_Sheet1.NonEmptyColumnCount, true);
            this.sprTCS_Sheet1.RowCount = 0;
            this.sprTCS_Sheet1.RowCount = 2;
            this.sprTDS26QC_Sheet1.RowCount = 0;
            this.sprTDS26QC_Sheet1.RowCount = 2;
            this.sprExemptIncome_Sheet1.ClearRange(0, 0, this.sprExemptIncome_Sheet1.NonEmptyRowCount, this.sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            this.sprTxPayment_Sheet1.RowCount = 0;
            this.sprTxPayment_Sheet1.RowCount = 2;
            this.sprSal89A_Sheet1.RowCount = 0;
            this.sprSal89A_Sheet1.RowCount = 1;

            this.spr80GA_Sheet1.ClearRange(0, 0, this.spr80GA_Sheet1.NonEmptyRowCount, this.spr80GA_Sheet1.NonEmptyColumnCount, true);
            this.spr80GB_Sheet1.ClearRange(0, 0, this.spr80GB_Sheet1.NonEmptyRowCount, this.spr80GB_Sheet1.NonEmptyColumnCount, true);
            this.spr80GC_Sheet1.ClearRange(0, 0, this.spr80GC_Sheet1.NonEmptyRowCount, this.spr80GC_Sheet1.NonEmptyColumnCount, true);
            this.spr80GD_Sheet1.ClearRange(0, 0, this.spr80GD_Sheet1.NonEmptyRowCount, this.spr80GD_Sheet1.NonEmptyColumnCount, true);
            this.sprSchBA_Sheet1.ClearRange(0, 0, this.sprSchBA_Sheet1.NonEmptyRowCount, this.sprSchBA_Sheet1.NonEmptyColumnCount, true);
            this.sprSalAllowance_Sheet1.RowCount = 0;
            this.sprSalAllowance_Sheet1.RowCount = 1;
            this.sprOS_Sheet1.RowCount = 0;
            this.sprOS_Sheet1.RowCount = 1;
            this.sprExemptIncome_Sheet1.RowCount = 0;
            this.sprExemptIncome_Sheet1.RowCount = 1;
            this.spr80GGA_Sheet1.RowCount = 0;
            this.spr80GGA_Sheet1.RowCount = 1;

            this.sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            this.sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            this.sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            this.sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            this.sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";

            this.spr80GGC_Sheet1.RowCount = 0;
            this.spr80GGC_Sheet1.RowCount = 1;
            this.spr80DD_Sheet1.RowCount = 0;
            this.spr80DD_Sheet1.RowCount = 1;
            this.spr80U_Sheet1.RowCount = 0;
            this.spr80U_Sheet1.RowCount = 1;

            var enumerator = this.ITRTab.TabPages.GetEnumerator();
            try
            {
                while (enumerator.MoveNext())
                {
                    object objT = (System.Windows.Forms.TabPage)enumerator.Current;
                    TPITRMod1.ClearControlText(ref objT);
                    var objt2 = (System.Windows.Forms.TabPage)objT;
                }
            }
            finally
            {
                (enumerator as System.IDisposable)?.Dispose();
            }

        }

        private void frmITR1_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            var obj = new clsReturnFile();
            obj.ReadFile(this.dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void frmITR1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F12)
            {
                PicDSC_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }
    }
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        // 80G SCHEDULE - Donations - Cash: Section 80G(2) - Sub-total
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationA.Text = System.Convert.ToString(0);
            txtELgAmtDonationA.Text = System.Convert.ToString(0);
            txtCashDonationA.Text = System.Convert.ToString(0);
            txtOthDonationA.Text = System.Convert.ToString(0);
            for (Int16 i1 = 0, loopTo = (Int16)(spr80GA_Sheet1.NonEmptyRowCount - 1); i1 <= loopTo; i1++)
            {
                txtCashDonationA.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i1, 7].Value));
                txtOthDonationA.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i1, 8].Value));
                txtAmtDonationA.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i1, 9].Value));
                txtELgAmtDonationA.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i1, 10].Value));
            }
        }

        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 8].Value));
        }

        // 80G SCHEDULE - Donations - Sub-total
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = System.Convert.ToString(0);
            txtELgAmtDonationB.Text = System.Convert.ToString(0);
            txtCashDonationB.Text = System.Convert.ToString(0);
            txtOthDonationB.Text = System.Convert.ToString(0);
            for (int i1 = 0, loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1; i1 <= loopTo; i1++)
            {
                txtCashDonationB.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i1, 7].Value));
                txtOthDonationB.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i1, 8].Value));
                txtAmtDonationB.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i1, 9].Value));
                txtELgAmtDonationB.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i1, 10].Value));
            }
        }

        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 8].Value));
        }

        // 80G SCHEDULE - Donations - Sub-total
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = System.Convert.ToString(0);
            txtELgAmtDonationC.Text = System.Convert.ToString(0);
            txtCashDonationC.Text = System.Convert.ToString(0);
            txtOthDonationC.Text = System.Convert.ToString(0);
            for (int i1 = 0, loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1; i1 <= loopTo; i1++)
            {
                txtCashDonationC.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i1, 7].Value));
                txtOthDonationC.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i1, 8].Value));
                txtAmtDonationC.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i1, 9].Value));
                txtELgAmtDonationC.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i1, 10].Value));
            }
        }

        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 8].Value));
        }

        // 80G SCHEDULE - Donations - Sub-total
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = System.Convert.ToString(0);
            txtELgAmtDonationD.Text = System.Convert.ToString(0);
            txtCashDonationd.Text = System.Convert.ToString(0);
            txtOthDonationD.Text = System.Convert.ToString(0);
            for (int i1 = 0, loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1; i1 <= loopTo; i1++)
            {
                txtCashDonationd.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i1, 7].Value));
                txtOthDonationD.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i1, 8].Value));
                txtAmtDonationD.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i1, 9].Value));
                txtELgAmtDonationD.Text = System.Convert.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i1, 10].Value));
            }
        }

        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 8].Value));
        }

        // AMT & Relief COMPUTATIONS EVENTS
        private void txtAMTTotInc_TextChanged(object sender, EventArgs e)
        {
            txtAMTTotAdj.Text = System.Convert.ToString(Conversion.Val(txtAMTTotInc.Text) + Conversion.Val(txtAMTAdj.Text));
            txtTI115JC.Text = System.Convert.ToString(Conversion.Val(txtAMTTotAdj.Text));
            if (Conversion.Val(txtAMTTotAdj.Text) > 2000001d & Conversion.Val(txtAMTAdj.Text) > 0d)
            {
                txtAMTJC.Text = System.Convert.ToString(Math.Round(Conversion.Val(txtAMTTotAdj.Text) * 0.185d));
            }
            else
            {
                txtAMTJC.Text = System.Convert.ToString(0);
            }
        }

        private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtdeemedEducation.Text = System.Convert.ToString((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d));
            txtdeemedTax.Text = System.Convert.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void sprSchAMTC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC_Sheet1.Cells[19, 1].Text = System.Convert.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC_Sheet1.Cells[19, 1].Text = System.Convert.ToString(0);
            }

            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                for (var i = 7; i <= 20; i++)
                {
                    sprSchAMTC_Sheet1.Cells[i, 5].Value = 0;
                }
            }
            else
            {
                for (Int16 i = 7; i <= 20; i++)
                {
                    sprSchAMTC_Sheet1.Cells[i, 3].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[i, 1].Value, sprSchAMTC_Sheet1.Cells[i, 2].Value);
                    sprSchAMTC_Sheet1.Cells[i, 5].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[i, 3].Value, sprSchAMTC_Sheet1.Cells[i, 4].Value);
                }
            }

            txtTaxPaid115JD.Text = System.Convert.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[21, 5].Value));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0d)
            {
                txtTaxPayable115JD.Text = System.Convert.ToString(0);
            }
            else
            {
                txtTaxPayable115JD.Text = System.Convert.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
            }
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0d)
            {
                txtNetTaxLiability.Text = System.Convert.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = System.Convert.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }
        // SCH 80GGA

        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = System.Convert.ToString(0);
            txt80GGADonation.Text = System.Convert.ToString(0);
            txt80GGAEligibleDon.Text = System.Convert.ToString(0);
            txt80GGAOthMode.Text = System.Convert.ToString(0);
            for (Int16 i1 = 0, loopTo = (Int16)(spr80GGA_Sheet1.NonEmptyRowCount - 1); i1 <= loopTo; i1++)
            {
                txt80GGACash.Text = System.Convert.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i1, 7].Value)));
                txt80GGAOthMode.Text = System.Convert.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i1, 8].Value)));
                txt80GGADonation.Text = System.Convert.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i1, 9].Value)));
                txt80GGAEligibleDon.Text = System.Convert.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i1, 10].Value)));
            }
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = "";
            txtISchEITotal.Text = "";
            txtExemptDTAA.Text = System.Convert.ToString(0);
            for (Int16 i1 = 0, loopTo = (Int16)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1); i1 <= loopTo; i1++)
                txtExemptDTAA.Text = System.Convert.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i1, 0].Value)));
        }

        // Income Details - Other Sources(OS) COLLAPSE - 2
        private void sprOS2_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS2);
        }

        private void sprOS2_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS2);
        }

        private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS2_Sheet1.RowCount += 1;
            }
        }

        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = System.Convert.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = System.Convert.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void sprDirector_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDirector_Sheet1.RowCount += 1;
            }
        }
        // ----------------------------- EQUTIY GROUPING --------------

        private void btnCGBuyer_Click(object sender, EventArgs e)
        {
            grbLTCGBuyer.Visible = false;
        }

        // 1 . SALARY COMPUTATIONS - ON MODIFICATION

        private void txtNetSalary_TextChanged(object sender, EventArgs e)
        {
            txtSalaryIncome.Text = System.Convert.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
        }

        private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
        {
            txtNetSalary.Text = System.Convert.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }

        private void txtSal16ia_TextChanged(object sender, EventArgs e)
        {
            txtDeductionUS16.Text = System.Convert.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
        }

        private void sprSalary_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            switch (e.Column)
            {
                case 3:
                    {
                        grbSal171.Visible = true;
                        grbSal171.Location = new Point(3, 344);
                        grbSal171.Size = new Size(724, 181);
                        break;
                    }

                case 5:
                    {
                        grbSal172.Visible = true;
                        grbSal172.Location = new Point(3, 344);
                        grbSal172.Size = new Size(724, 181);
                        break;
                    }

                case 7:
                    {
                        grbSal173.Visible = true;
                        grbSal173.Location = new Point(3, 344);
                        grbSal173.Size = new Size(724, 181);
                        break;
                    }

                case 9:
                    {
                        {
                            TabPage4.Controls.Add(grbITRDetails);
                            grbITRDetails.BringToFront();
                            grbITRDetails.Visible = true;
                            ITRDetailsTag = "Sal_89A";
                            ITRDetailsSheet();
                            break;
                        }
                    }
            }
        }

        private void sprsal171_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (short i = 0, loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 2].Value = 0;
            Int16 p;
            for (short ps = 0, loopTo1 = (short)(sprsal171_Sheet1.NonEmptyRowCount - 1); ps <= loopTo1; ps++)
            {
                p = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[ps, 0].Value)) - 1d);
                if (p >= 0)
                {
                    sprSalary_Sheet1.Cells[p, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[p, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[ps, 2].Value));
                }
            }

            sprSalary_Change(null, null);
        }

        private void sprsal172_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (short i = 0, loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 4].Value = 0;
            Int16 p;
            for (short ps = 0, loopTo1 = (short)(sprSal172_Sheet1.NonEmptyRowCount - 1); ps <= loopTo1; ps++)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ps, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ps, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    p = 0;
                }
                else
                {
                    p = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ps, 0].Value)) - 1d);
                }

                sprSalary_Sheet1.Cells[p, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[p, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ps, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        private void sprsal173_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (short i = 0, loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 6].Value = 0;
            Int16 p;
            for (short ps = 0, loopTo1 = (short)(sprSal173_Sheet1.NonEmptyRowCount - 1); ps <= loopTo1; ps++)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ps, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ps, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    p = 0;
                }
                else
                {
                    p = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ps, 0].Value)) - 1d);
                }

                sprSalary_Sheet1.Cells[p, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[p, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ps, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        private void btnSal171_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal171_Change(null, null);
        }

        private void btnSal172_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal172_Change(null, null);
        }

        private void btnSal173_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal173_Change(null, null);
        }

        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 13)
            {
                grbSTCGBuyer.BringToFront();
                grbSTCGBuyer.Visible = true;
                grbSTCGBuyer.Location = new Point(99, 94);
                grbSTCGBuyer.Size = new Size(945, 144);
            }
        }

        private void btnSTCGLand_Click(object sender, EventArgs e)
        {
            grbSTCGBuyer.Visible = false;
        }

        private void sprLTCGDeduct1_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprLTCGDeduct1_Sheet1.RowCount += 1;
            }
        }
    }
}

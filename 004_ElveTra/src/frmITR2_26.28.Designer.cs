using System;
using System.Data.SqlClient;
using System.Net.NetworkInformation;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElveTra;
using System.Runtime.CompilerServices;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        #region GalreRen Functions - ITR2
        private void Cal_Capital115AD(short intRow)
        {
            if (Conversions.ToString(sprCG115AD_Sheet1.Cells[intRow, 0].Value) == "BE")
            {
                var colval = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 4].Value);
                var colval2 = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = Math.Round(colval * colval2, 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value,
                    0,
                    MidpointRounding.AwayFromZero
                }, null, null, null);
            }
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value) * Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value), 0, MidpointRounding.AwayFromZero);
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
            {
                Interaction.IIf(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value) > Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)),
                0,
                MidpointRounding.AwayFromZero
            }, null, null, null);
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
            {
                Interaction.IIf(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value) < Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)),
                0,
                MidpointRounding.AwayFromZero
            }, null, null, null);
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value), 0, MidpointRounding.AwayFromZero);
            this.sprCG115AD_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value) - Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value), 0, MidpointRounding.AwayFromZero);
        }
        private void Cal_Capital112A(short intRow)
        {
            if (Conversions.ToString(sprCG112A_Sheet1.Cells[intRow, 0].Value) == "BE")
            {
                var colval = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 4].Value);
                var colval2 = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 5].Value);
                sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(colval * colval2, 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value,
                    0,
                    MidpointRounding.AwayFromZero
                }, null, null, null);
            }
            this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 4].Value) * Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value), 0, MidpointRounding.AwayFromZero);
            this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
            {
                Interaction.IIf(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value) > Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)),
                0,
                MidpointRounding.AwayFromZero
            }, null, null, null);
            this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
            {
                Interaction.IIf(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value) < Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)),
                0,
                MidpointRounding.AwayFromZero
            }, null, null, null);
            this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value), 0, MidpointRounding.AwayFromZero);
            this.sprCG112A_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value) - Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value), 0, MidpointRounding.AwayFromZero);
        }
        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(checked((short)e.Row));
        }
        private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprCG115AD_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprCG112A;
        }
        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprCG115AD;
        }
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchBA_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprLTCGLand_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.ColumnCount = (checked(a.ColumnCount + 1));
                ElveTra.TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSTCGLand_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.ColumnCount = (checked(a.ColumnCount + 1));
                ElveTra.TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }
        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprBankForeign_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprITR2SchdFSI_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Interaction.IIf(Conversion.Val(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value);
        }
        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboSevenProvo.Text == "Yes")
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
                return;
            }
            cboDiposited1Crore.Enabled = false;
            cboTravelExpenses.Enabled = false;
            cboElectric.Enabled = false;
            txtDiposited1Crore.Enabled = false;
            txtTravelExpenses.Enabled = false;
            txtElectric.Enabled = false;
            cboDiposited1Crore.Text = "";
            cboTravelExpenses.Text = "";
            cboElectric.Text = "";
            txtDiposited1Crore.Text = Conversions.ToString(0);
            txtTravelExpenses.Text = Conversions.ToString(0);
            txtElectric.Text = Conversions.ToString(0);
        }
        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
            {
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
            {
                txtSelfAndFamily.Text = Conversions.ToString(25000);
            }
        }
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }
        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001.0)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }
            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }
        }
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboSeniorCitizenFlag.Text == "Yes")
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
                return;
            }
            if (cboSeniorCitizenFlag.Text == "No")
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
                return;
            }
            txtHlthInsPremSlfFamSrCtzn.Enabled = false;
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
            txtMedicalExpSlfFamSrCtzn.Enabled = false;
            txtHealthInsPremSlfFam.Enabled = false;
            txtPrevHlthChckUpSlfFam.Enabled = false;
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
        }
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboParentsSeniorCitizenFlag.Text == "Yes")
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
                return;
            }
            if (cboParentsSeniorCitizenFlag.Text == "No")
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }
        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }
        private void sprSchITR2FA2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchITR2FA2_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchITR2FA3_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchITR2FA4_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprITR2SchFAG_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }
        private void btnLTCG7_Click(object sender, EventArgs e)
        {
            pnlLTCG7.Visible = false;
            ButtonCellType buttonCellType = new ButtonCellType();
            double num = 0.0;
            short num2 = checked((short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num2; index = (short)unchecked((short)(index + 1)))
            {
                num += Conversion.Val(sprDeduct7_Sheet1.Cells[index, 4].Value);
            }
            buttonCellType.Text = Conversions.ToString(num);
            sprLTCG_Sheet1.Cells[57, 4].CellType = buttonCellType;
            sprLTCG_Sheet1.Cells[57, 4].Value = num;
            sprLTCG_Change(null, null);
        }
        private void sprDeduct8_Change(object sender, ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            short num = checked((short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num; index = (short)unchecked((short)(index + 1)))
            {
                sprDeduct8_Sheet1.Cells[index, 9].Value = Interaction.IIf(Conversion.Val(sprDeduct8_Sheet1.Cells[index, 5].Value) < Conversion.Val(sprDeduct8_Sheet1.Cells[index, 8].Value), Conversion.Val(sprDeduct8_Sheet1.Cells[index, 5].Value), Conversion.Val(sprDeduct8_Sheet1.Cells[index, 8].Value));
                if (Conversion.Val(sprDeduct8_Sheet1.Cells[index, 5].Value) == 0.0)
                {
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(sprDeduct8_Sheet1.Cells[index, 0].Value));
                }
                else
                {
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprDeduct8_Sheet1.Cells[index, 0].Value));
                }
            }
        }
        #endregion
    }
}

using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        private void Cal_DEP_DCG()
        {
            if ((Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value) > 0))
            {
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value);
            }

            if ((Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value) > 0))
            {
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value);
            }

            if ((Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value) > 0))
            {
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value);
            }

            if ((Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value) > 0))
            {
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 4].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0))
            {
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0))
            {
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0))
            {
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0))
            {
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0))
            {
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
            }

            if ((Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) > 0))
            {
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
            }


            // DCG 
            sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 1].Value);
            sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 2].Value);
            sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 3].Value);
            sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 4].Value);

            sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
            sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
            sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
            sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
            sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
            sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
        }

        private void sprSchITR2FAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string vcode = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                vcode = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(vcode, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(vcode, "-")[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text)), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));

            sprSchAMTC16_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text)), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));

            sprSchAMTC16_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }


        public frmITR3_24()
        {
            FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR3_FormClosing);
            KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR3_KeyDown);
            Load += new System.EventHandler(frmITR3_Load);
            mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();
            dtAssesseeInfo = new System.Data.DataTable();
            dtTaxDetails = new System.Data.DataTable();
            dtSal_89A = new System.Data.DataTable();
            dtLTCG_2dDed = new System.Data.DataTable();
            dtLTCG_10dDed = new System.Data.DataTable();
            dtLTCG_DeemedInc = new System.Data.DataTable();
            dtLTCG_Land = new System.Data.DataTable();
            dtLTCG_LandDed = new System.Data.DataTable();
            dtLTCG_2a = new System.Data.DataTable();
            dtLTCG_Improve = new System.Data.DataTable();
            dtSTCG_DeemedCG = new System.Data.DataTable();
            dtSTCG_6FDed = new System.Data.DataTable();
            dtSTCG_LandDed = new System.Data.DataTable();
            dtSTCG_Land = new System.Data.DataTable();
            dtSTCG_2a = new System.Data.DataTable();
            dtPL_TR_OOR = new System.Data.DataTable();
            dtPL_TR_ODE = new System.Data.DataTable();
            dtPL_AOI = new System.Data.DataTable();
            dtPL_OthEx = new System.Data.DataTable();
            dtPL_BadD = new System.Data.DataTable();
            dtPL_OthBadD = new System.Data.DataTable();
            dtPL_44AE = new System.Data.DataTable();
            dtBP_Exempt = new System.Data.DataTable();
            dtBP_IncCredited = new System.Data.DataTable();
            dtESOP = new System.Data.DataTable();
            intM = 0;
            bwAck = new System.ComponentModel.BackgroundWorker();
            dtBusCode = new System.Data.DataTable();
            // This call is required by the designer.
            InitializeComponent();
        }

        private void sprMinorIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprMinorIncome_Sheet1.RowCount += 1;
        }

        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprIncChargebleIT3_Sheet1.RowCount += 1;
        }

        private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSchIFPartenerDetail_Sheet1.RowCount += 1;
        }

        private void sprSCHAMT_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(sprSCHAMT_Sheet1.Cells[5, 3].Value) > 0 & Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value) > 2000000)
            {
                if (Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) > 0) // Co
                {
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) * 0.09);
                }
                else // Firm/LLP
                {
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(sprSCHAMT_Sheet1.Cells[8, 3].Value) * 0.185);
                }
            }
            else
            {
                sprSCHAMT_Sheet1.Cells[9, 3].Value = 0;
            }
            txtdeemedIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value) < 0, 0, Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value))));
            
            if(cboNewTaxRegime.Text == "No")
            {
                txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value));
            }
            else
            {
                txtDeemedTot115JC.Text = Conversions.ToString(0);
            }

        }

        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprAuditSec_Sheet1.RowCount += 1;
        }

        
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text)), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0)));
            txtRefund.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text)), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0)));
        }

        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text)), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0)));
            txtRefund.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text)), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0)));
        }

        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                HPAdvanceNext();
            }
        }

        private void HPAdvanceNext()
        {
            // dynamically generate new column if new co-owner added
            sprHouseProperty_Sheet1.ColumnCount += 1;
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble("1"));
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            for (int a = 0, loopTo1 = sprHouseProperty_Sheet1.NonEmptyRowCount - 1; a <= loopTo1; a++)
            {
                sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[a, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
            }
        }
    }
}

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{

public partial class frmITR4U_25 : Form
{

    private void spr80DHealthIns2b_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                spr80DHealthIns2b_Sheet1.RowCount++;
            }
        }
    }

    private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80DHealthIns2b;
    }

    private void sprInt80EEB_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprInt80EEB_Sheet1.RowCount++;
            }
        }
    }

    private void sprInt80EEA_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprInt80EEA_Sheet1.RowCount++;
            }
        }
    }

    private void sprInt80EE_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprInt80EE_Sheet1.RowCount++;
            }
        }
    }

    private void sprInt80E_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprInt80E_Sheet1.RowCount++;
            }
        }
    }

    private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprInt80E;
    }

    private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprInt80EE;
    }

    private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprInt80EEA;
    }

    private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprInt80EEB;
    }

    private void sprInt80E_Change(object sender, ChangeEventArgs e)
    {
        txtTot80E.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80E_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EE_Change(object sender, ChangeEventArgs e)
    {
        txtTot80EE.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EE_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EEA_Change(object sender, ChangeEventArgs e)
    {
        txtTot80EEA.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EEA_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EEB_Change(object sender, ChangeEventArgs e)
    {
        txtTot80EEB.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EEB_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprHPInterest_Change(object sender, ChangeEventArgs e)
    {
        txttotHPInt.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprHPInterest_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprHPInterest_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprHPInterest_Sheet1.RowCount++;
            }
        }
    }

    private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprHPInterest;
    }

    private void spr80CDetails_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                spr80CDetails_Sheet1.RowCount++;
            }
        }
    }

    private void spr80CDetails_Change(object sender, ChangeEventArgs e)
    {
        txtTot80C.Text = "";
        checked
        {
            int num = (int)Math.Round((double)spr80CDetails_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[i, 0].Value)));
            }
        }
    }

    private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80CDetails;
    }

    private void sprInt80E_EditChange(object sender, EditorNotifyEventArgs e)
    {
        txtTot80E.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80E_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EE_EditChange(object sender, EditorNotifyEventArgs e)
    {
        txtTot80EE.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EE_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EEA_EditChange(object sender, EditorNotifyEventArgs e)
    {
        txtTot80EEA.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EEA_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprInt80EEB_EditChange(object sender, EditorNotifyEventArgs e)
    {
        txtTot80EEB.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprInt80EEB_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
            }
        }
    }

    private void sprHPInterest_EditChange(object sender, EditorNotifyEventArgs e)
    {
        txttotHPInt.Text = "";
        checked
        {
            int num = (int)Math.Round((double)sprHPInterest_Sheet1.NonEmptyRowCount - 1.0);
            for (int i = 0; i <= num; i++)
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 6].Value)));
            }
            txtHpInterest.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text));
        }
    }

    private void txtLTCG112A_TextChanged(object sender, EventArgs e)
    {
        txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
    }
	private void spr80DHealthIns1a_Change(object sender, ChangeEventArgs e)
	{
		txtHealthInsPremSlfFam.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns2a_Change(object sender, ChangeEventArgs e)
	{
		txtHlthInsPremParents.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns1b_Change(object sender, ChangeEventArgs e)
	{
		txtHlthInsPremSlfFamSrCtzn.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns2b_Change(object sender, ChangeEventArgs e)
	{
		txtHlthInsPremParentsSrCtzn.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns1a_EditChange(object sender, EditorNotifyEventArgs e)
	{
		txtHealthInsPremSlfFam.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void pnlH_Paint(object sender, PaintEventArgs e)
	{
	}

	private void txtITRUAck_TextChanged(object sender, EventArgs e)
	{
		txtAcknowNo.Text = txtITRUAck.Text;
	}

	private void mskITRUDate_TextChanged(object sender, EventArgs e)
	{
		txtRetDate.Text = mskITRUDate.Text;
	}

	private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
	{
		txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
	}

	private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
	{
	}

	private void spr80DHealthIns1b_EditChange(object sender, EditorNotifyEventArgs e)
	{
		txtHlthInsPremSlfFamSrCtzn.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns2a_EditChange(object sender, EditorNotifyEventArgs e)
	{
		txtHlthInsPremParents.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void spr80DHealthIns2b_EditChange(object sender, EditorNotifyEventArgs e)
	{
		txtHlthInsPremParentsSrCtzn.Text = "";
		checked
		{
			int num = (int)Math.Round((double)spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1.0);
			for (int i = 0; i <= num; i++)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value)));
			}
		}
	}

	private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprSalAllowance;
	}

	private void sprOS_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprOS;
	}

	private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprDeduction;
	}

	private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprExemptIncome;
	}

	private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprSchBA;
	}

	private void spr44AE_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr44AE;
	}

	private void sprNatureOfBusiness_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprNatureOfBusiness;
	}

	private void sprGST_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprGST;
	}

	private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(cboSevenProvo.Text, "Yes", TextCompare: false) == 0)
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
}
}

namespace ElveTra
{
	public partial class frmITR3_25 : global::System.Windows.Forms.Form
	{
		private void DPMCalculation(int intCol)
		{
			if (intCol == 1)
			{
				sprDPM_Sheet1.Cells[9, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.15) }, null, null, null);
				sprDPM_Sheet1.Cells[10, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.075) }, null, null, null);
			}
			if (intCol == 2)
			{
				sprDPM_Sheet1.Cells[9, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.3) }, null, null, null);
				sprDPM_Sheet1.Cells[10, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.15) }, null, null, null);
			}
			if (intCol == 3)
			{
				sprDPM_Sheet1.Cells[9, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.4) }, null, null, null);
				sprDPM_Sheet1.Cells[10, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.2) }, null, null, null);
			}
			if (intCol == 4)
			{
				sprDPM_Sheet1.Cells[9, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.45) }, null, null, null);
				sprDPM_Sheet1.Cells[10, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.225) }, null, null, null);
			}
		}

		private void DOACalculation(int intCol)
		{
			if (intCol == 2)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.05) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.025) }, null, null, null);
			}
			if (intCol == 3)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
			}
			if (intCol == 4)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null);
			}
			if (intCol == 5)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
			}
			if (intCol == 6)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.25) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.125) }, null, null, null);
			}
			if (intCol == 7)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.2) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(null, typeof(global::System.Math), "Round", new object[1] { Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.1) }, null, null, null);
			}
		}

		private void Cal_DEP_DCG()
		{
			if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 4].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
			}
			if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
			}
			sprDCG_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 1].Value);
			sprDCG_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 2].Value);
			sprDCG_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 3].Value);
			sprDCG_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 4].Value);
			sprDCG_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
			sprDCG_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
			sprDCG_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
			sprDCG_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
			sprDCG_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
			sprDCG_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
		}

		private void sprITR2SchdTR_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
		}

		private void sprSchITR2FAA_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA2_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA3_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA4_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAB_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAC_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAD_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAF_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void txtdeemedTax_TextChanged(object sender, global::System.EventArgs e)
		{
			txtGrossTaxPayable.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtdeemedTax.Text) > Microsoft.VisualBasic.Conversion.Val(txtGrossTaxLiability.Text), Microsoft.VisualBasic.Conversion.Val(txtdeemedTax.Text), Microsoft.VisualBasic.Conversion.Val(txtGrossTaxLiability.Text)));
			txtTaxInc17.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtGrossTaxPayable.Text));
			sprSchAMTC16_Sheet1.Cells[0, 5].Value = Microsoft.VisualBasic.Conversion.Val(txtdeemedTax.Text);
		}

		private void txtGrossTaxLiability_TextChanged(object sender, global::System.EventArgs e)
		{
			txtGrossTaxPayable.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtdeemedTax.Text) > Microsoft.VisualBasic.Conversion.Val(txtGrossTaxLiability.Text), Microsoft.VisualBasic.Conversion.Val(txtdeemedTax.Text), Microsoft.VisualBasic.Conversion.Val(txtGrossTaxLiability.Text)));
			txtTaxInc17.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtGrossTaxPayable.Text));
			sprSchAMTC16_Sheet1.Cells[1, 5].Value = Microsoft.VisualBasic.Conversion.Val(txtGrossTaxLiability.Text);
		}
	}
}

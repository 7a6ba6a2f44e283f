using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSaleValue112A.Text = "";
			this.txtCostAcqWithoutIndx112A.Text = "";
			this.txtAcquisitionCost112A.Text = "";
			this.txtLTCGBeforelowerB1B2112A.Text = "";
			this.txtFairMktValueCapAst112A.Text = "";
			this.txtFMV112A.Text = "";
			this.txtExpExclCnctTransfer112A.Text = "";
			this.txtDeductions112A.Text = "";
			this.txtBalance112A.Text = "";
			short lastRow = checked((short)(this.sprCG112A_Sheet1.NonEmptyRowCount - 1));
			for (short num = 0; num <= lastRow; num = checked((short)(num + 1)))
			{
				this.txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(this.txtSaleValue112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 5].Value));
				this.txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 6].Value));
				this.txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(this.txtAcquisitionCost112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 7].Value));
				this.txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(this.txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 8].Value));
				this.txtFMV112A.Text = Conversions.ToString(Conversion.Val(this.txtFMV112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 9].Value));
				this.txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(this.txtFairMktValueCapAst112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 10].Value));
				this.txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(this.txtExpExclCnctTransfer112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 11].Value));
				this.txtDeductions112A.Text = Conversions.ToString(Conversion.Val(this.txtDeductions112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 12].Value));
                this.txtBalance112A.Text = Conversions.ToString(Conversion.Val(this.txtBalance112A.Text) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)num, 13].Value));
			}
			this.txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAcquisitionCost112A.Text), 4));
			this.txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFMV112A.Text), 4));
			this.txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtDeductions112A.Text), 4));
			this.txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text), 4));
			this.txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst112A.Text)));
			if (this.txtFairMktValueCapAst112A.Text.Length > 14 && checked(this.txtFairMktValueCapAst112A.Text.Length - 14) > 0 && checked(this.txtFairMktValueCapAst112A.Text.Length - 14) <= 4)
			{
				this.txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst112A.Text), checked(this.txtFairMktValueCapAst112A.Text.Length - 14)));
			}
			this.txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtBalance112A.Text)));
			this.sprLTCG_Sheet1.Cells[31, 4].Value = Math.Round(Conversion.Val(this.txtBalance112A.Text));
			if (!this.blnLoadFormITR)
			{
				this.sprLTCG_Change(null, null);
			}
		}
		private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.Cal_Capital112A(checked((short)e.Row));
		}
		private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSaleValue115AD.Text = "";
			this.txtCostAcqWithoutIndx115AD.Text = "";
			this.txtAcquisitionCost115AD.Text = "";
			this.txtLTCGBeforelowerB1B2115AD.Text = "";
			this.txtFairMktValueCapAst115AD.Text = "";
			this.txtFMV115AD.Text = "";
			this.txtExpExclCnctTransfer115AD.Text = "";
			this.txtDeductions115AD.Text = "";
			this.txtBalance115AD.Text = "";
			short lastRow = checked((short)(this.sprCG115AD_Sheet1.NonEmptyRowCount - 1));
			for (short num = 0; num <= lastRow; num = checked((short)(num + 1)))
			{
				this.txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(this.txtSaleValue115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 5].Value));
				this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 6].Value));
				this.txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(this.txtAcquisitionCost115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 7].Value));
				this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 8].Value));
				this.txtFMV115AD.Text = Conversions.ToString(Conversion.Val(this.txtFMV115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 9].Value));
				this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(this.txtFairMktValueCapAst115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 10].Value));
				this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 11].Value));
				this.txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(this.txtDeductions115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 12].Value));
                this.txtBalance115AD.Text = Conversions.ToString(Conversion.Val(this.txtBalance115AD.Text) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)num, 13].Value));
			}
			this.txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtSaleValue115AD.Text), 4));
			this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text), 4));
			this.txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAcquisitionCost115AD.Text), 4));
			this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text)));
			this.txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFMV115AD.Text), 4));
			this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst115AD.Text)));
			this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text), 4));
			this.txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtDeductions115AD.Text), 4));
            this.txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtBalance115AD.Text), 4));
			this.sprLTCG_Sheet1.Cells[65, 4].Value = Math.Round(Conversion.Val(this.txtBalance115AD.Text));
			if (!this.blnLoadFormITR)
			{
				this.sprLTCG_Change(null, null);
			}
		}
		private void Cal_Capital115AD(short intRow)
		{
			if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
			{
				this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 3].Value) * Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value));
			}
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 3].Value) * Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value), 4);
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value) > Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value)));
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				Interaction.IIf(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value) < Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value), Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)),
				MidpointRounding.AwayFromZero
			}, null, null, null));
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value) + Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value), MidpointRounding.AwayFromZero);
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value) - Conversion.Val(this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value), MidpointRounding.AwayFromZero);
		}
		private void Cal_Capital112A(short intRow)
		{
			if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
			{
				this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 3].Value) * Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 4].Value));
			}
			this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 3].Value) * Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value), 4);
			if (this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Text.Length > 14 && checked(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Text.Length - 14) > 0 && checked(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Text.Length - 14) <= 4)
			{
				this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 3].Value) * Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value), checked(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Text.Length - 14));
			}
			this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value) > Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value)));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				Interaction.IIf(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value) < Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value), Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value))
			}, null, null, null));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value) + Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value) - Conversion.Val(this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value));
		}
		private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.Cal_Capital115AD(checked((short)e.Row));
		}
		private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprCG115AD_Sheet1;
				sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprCG112A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG112A;
		}
		private void sprCG115AD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG115AD;
		}
		private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprSchBA_Sheet1;
				sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprLTCGLand_Sheet1;
				sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
				TPITRMod1.SprLandWidth(this.sprLTCGLand_Sheet1);
			}
		}
		private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprSTCGLand_Sheet1;
				sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
				TPITRMod1.SprLandWidth(this.sprSTCGLand_Sheet1);
			}
		}
		private void sprBankForeign_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprBankForeign_Sheet1;
				sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}
		private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
            this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
		}
		private void cboSevenProvo_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
			{
				this.cboDiposited1Crore.Enabled = true;
				this.cboTravelExpenses.Enabled = true;
				this.cboElectric.Enabled = true;
				this.txtDiposited1Crore.Enabled = true;
				this.txtTravelExpenses.Enabled = true;
				this.txtElectric.Enabled = true;
				return;
			}
			this.cboDiposited1Crore.Enabled = false;
			this.cboTravelExpenses.Enabled = false;
			this.cboElectric.Enabled = false;
			this.txtDiposited1Crore.Enabled = false;
			this.txtTravelExpenses.Enabled = false;
			this.txtElectric.Enabled = false;
			this.cboDiposited1Crore.Text = "";
			this.cboTravelExpenses.Text = "";
			this.cboElectric.Text = "";
			this.txtDiposited1Crore.Text = Conversions.ToString(0);
			this.txtTravelExpenses.Text = Conversions.ToString(0);
			this.txtElectric.Text = Conversions.ToString(0);
		}
		private void txtHealthInsPremSlfFam_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			this.txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(this.txtHealthInsPremSlfFam.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(this.txtSelfAndFamily.Text) >= 25001.0)
			{
				this.txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}
		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}
		private void txtHlthInsPremParents_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			this.txtParents.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParents.Text) + Conversion.Val(this.txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(this.txtParents.Text) >= 25001.0)
			{
				this.txtParents.Text = Conversions.ToString(25000);
			}
		}
	}
}

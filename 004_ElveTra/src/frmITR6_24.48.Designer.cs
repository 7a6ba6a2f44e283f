using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6_24 : Form
{
	private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITR2SchFAG;
	}

	private void spr80RA_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80RA;
	}

	private void btnSH_Click(object sender, EventArgs e)
	{
		ElveTra.My.MyProject.Forms.frmITR622_Oth.Show();
		ElveTra.My.MyProject.Forms.frmITR622_Oth.BringToFront();
	}

	private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITRDetails;
	}

	private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sprITRDetails_Sheet = sprITRDetails_Sheet1;
			int rowCount = sprITRDetails_Sheet.RowCount;
			checked
			{
				sprITRDetails_Sheet.RowCount = rowCount + 1;
			}
		}
	}

	private void sprGST_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sprGST_Sheet = sprGST_Sheet1;
			int rowCount = sprGST_Sheet.RowCount;
			checked
			{
				sprGST_Sheet.RowCount = rowCount + 1;
			}
		}
	}

	private void sprGST_Change(object sender, ChangeEventArgs e)
	{
		txtTotGST.Text = "";
		checked
		{
			short lastRow = (short)(sprGST_Sheet1.NonEmptyRowCount - 1);
			for (short num = 0; num <= lastRow; num = (short)unchecked(num + 1))
			{
				txtTotGST.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotGST.Text), sprGST_Sheet1.Cells[num, 1].Value));
			}
		}
	}

	private void sprGST_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprGST;
	}

	private void sprSchITR2FAA_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprSchITR2FAA);
	}

	private void sprSchITR2FAA_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprSchITR2FAA);
	}

	private void sprSchITR2FA2_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprSchITR2FA2);
	}

	private void sprSchITR2FA2_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprSchITR2FA2);
	}

	private void sprSchITR2FA3_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprSchITR2FA3);
	}

	private void sprSchITR2FA3_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprSchITR2FA3);
	}

	private void sprSchITR2FA4_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprSchITR2FA4);
	}

	private void sprSchITR2FA4_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprSchITR2FA4);
	}

	private void sprSchITR2FAB_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAB);
	}

	private void sprITR2SchFAB_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAB);
	}

	private void sprITR2SchFAC_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAC);
	}

	private void sprSchITR2FAC_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAC);
	}

	private void sprSchITR2FAD_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAD);
	}

	private void sprITR2SchFAD_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAD);
	}

	private void sprITR2SchFAE_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAE);
	}

	private void sprSchITR2FAE_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAE);
	}

	private void sprITR2SchFAF_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAF);
	}

	private void sprITR2SchFAF_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAF);
	}

	private void sprITR2SchFAG_Leave(object sender, EventArgs e)
	{
		MinimisedSprad(sprITR2SchFAG);
	}

	private void sprITR2SchFAG_Enter(object sender, EventArgs e)
	{
		MaximiseSpread(sprITR2SchFAG);
	}

	private void SavePL_BS_DetailsinFin(long intFinAss)
	{
		string safeFY = (TPITRMod1.strFY ?? "").Replace("'", "''");
		TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + safeFY + "'";
		Connect.RunSql(TPITRMod1.strsql);
		TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + safeFY + "'";
		DataTable table = Connect.GetTable(TPITRMod1.strsql);
		checked
		{
			int num = dtBS_OthReserve.Rows.Count - 1;
			for (int i = 0; i <= num; i++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtBS_OthReserve.Rows[i]["description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "BS";
				dataRow["Discription"] = dtBS_OthReserve.Rows[i]["col1"].ToString();
				dataRow["Amount"] = dtBS_OthReserve.Rows[i]["col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num2 = dtPL_AOI.Rows.Count - 1;
			for (int j = 0; j <= num2; j++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtPL_AOI.Rows[j]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = dtPL_AOI.Rows[j]["Col1"].ToString();
				dataRow["Amount"] = dtPL_AOI.Rows[j]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num3 = dtPL_OthEx.Rows.Count - 1;
			for (int k = 0; k <= num3; k++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtPL_OthEx.Rows[k]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = dtPL_OthEx.Rows[k]["Col1"].ToString();
				dataRow["Amount"] = dtPL_OthEx.Rows[k]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num4 = dtPL_BadD.Rows.Count - 1;
			for (int l = 0; l <= num4; l++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtPL_BadD.Rows[l]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = dtPL_BadD.Rows[l]["Col1"].ToString();
				dataRow["Amount"] = dtPL_BadD.Rows[l]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num5 = dtPL_OthBadD.Rows.Count - 1;
			for (int m = 0; m <= num5; m++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["AY"] = TPITRMod1.strFY;
				dataRow["Description"] = "PLBaddbts";
				dataRow["Col1"] = dtPL_OthBadD.Rows[m]["Col1"].ToString();
				dataRow["Col2"] = dtPL_OthBadD.Rows[m]["Col2"].ToString();
				dataRow["Col3"] = dtPL_OthBadD.Rows[m]["Col3"].ToString();
				dataRow["Col4"] = dtPL_OthBadD.Rows[m]["Col4"].ToString();
				dataRow["Col5"] = dtPL_OthBadD.Rows[m]["Col5"].ToString();
				dataRow["Col6"] = dtPL_OthBadD.Rows[m]["Col6"].ToString();
				dataRow["Col7"] = dtPL_OthBadD.Rows[m]["Col7"].ToString();
				dataRow["Col8"] = dtPL_OthBadD.Rows[m]["Col8"].ToString();
				dataRow["Col9"] = dtPL_OthBadD.Rows[m]["Col9"].ToString();
				dataRow["Col10"] = dtPL_OthBadD.Rows[m]["Col10"].ToString();
				dataRow["ITRType"] = "";
				table.Rows.Add(dataRow);
			}
			int num6 = dtPL_TR_OOR.Rows.Count - 1;
			for (int n = 0; n <= num6; n++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[n]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = dtPL_TR_OOR.Rows[n]["Col1"].ToString();
				dataRow["Amount"] = dtPL_TR_OOR.Rows[n]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			int num7 = dtPL_TR_ODE.Rows.Count - 1;
			for (int num8 = 0; num8 <= num7; num8++)
			{
				DataRow dataRow = table.NewRow();
				dataRow["AssesseeNo"] = intFinAss.ToString();
				dataRow["FY"] = TPITRMod1.strFY;
				dataRow["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[num8]["Description"].ToString());
				dataRow["BusinessName"] = "";
				dataRow["AccountType"] = "PL";
				dataRow["Discription"] = dtPL_TR_ODE.Rows[num8]["Col1"].ToString();
				dataRow["Amount"] = dtPL_TR_ODE.Rows[num8]["Col2"].ToString();
				table.Rows.Add(dataRow);
			}
			Connect.UpdateDataSet(TPITRMod1.strsql, table);
		}
	}

	public string GetHeaderText(string Header)
	{
		string text = Header;
		if (!(text == "PL_AOI"))
		{
			if (!(text == "PL_OthEx"))
			{
				if (!(text == "PL_BadD"))
				{
					if (!(text == "PL_OthBadD"))
					{
						if (!(text == "PL_TR_OOR"))
						{
							if (text == "PL_TR_ODE")
							{
								Header = "Other direct expenses-Trading";
							}
						}
						else
						{
							Header = "Other operating revenues-Trading";
						}
					}
					else
					{
						Header = "PLBaddbts";
					}
				}
				else
				{
					Header = "Bad debts-PL Account";
				}
			}
			else
			{
				Header = "Other Expences-PL Account";
			}
		}
		else
		{
			Header = "Any other income-PL Account";
		}
		return Header;
	}

	private void sprCG112A_Change(object sender, ChangeEventArgs e)
	{
		txtSaleValue112A.Text = "";
		txtCostAcqWithoutIndx112A.Text = "";
		txtAcquisitionCost112A.Text = "";
		txtLTCGBeforelowerB1B2112A.Text = "";
		txtFairMktValueCapAst112A.Text = "";
		txtFMV112A.Text = "";
		txtExpExclCnctTransfer112A.Text = "";
		txtDeductions112A.Text = "";
		txtBalance112A.Text = "";
		checked
		{
			short lastRow = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
			for (short num = 0; num <= lastRow; num = (short)unchecked(num + 1))
			{
				txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 5].Value))));
				txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 6].Value))));
				txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 7].Value))));
				txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 8].Value))));
				txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 9].Value))));
				txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 10].Value))));
				txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 11].Value))));
				txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 12].Value))));
				txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[num, 13].Value))));
			}
			txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text), 4));
			sprLTCG_Sheet1.Cells[40, 4].Value = Math.Round(Conversion.Val(txtBalance112A.Text));
			if (!blnLoadFormITR)
			{
				sprLTCG_Change(null, null);
			}
		}
	}

	private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
	{
		Cal_Capital112A(checked((short)e.Row));
	}

	private void sprCG115AD_Change(object sender, ChangeEventArgs e)
	{
		txtSaleValue115AD.Text = "";
		txtCostAcqWithoutIndx115AD.Text = "";
		txtAcquisitionCost115AD.Text = "";
		txtLTCGBeforelowerB1B2115AD.Text = "";
		txtFairMktValueCapAst115AD.Text = "";
		txtFMV115AD.Text = "";
		txtExpExclCnctTransfer115AD.Text = "";
		txtDeductions115AD.Text = "";
		txtBalance115AD.Text = "";
		checked
		{
			short lastRow = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
			for (short num = 0; num <= lastRow; num = (short)unchecked(num + 1))
			{
				txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 5].Value))));
				txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 6].Value))));
				txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 7].Value))));
				txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 8].Value))));
				txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 9].Value))));
				txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 10].Value))));
				txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 11].Value))));
				txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 12].Value))));
				txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[num, 13].Value))));
			}
			txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 4));
			sprLTCG_Sheet1.Cells[74, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
			if (!blnLoadFormITR)
			{
				sprLTCG_Change(null, null);
			}
		}
	}

	private void Cal_Capital115AD(short intRow)
	{
		if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", TextCompare: false))
		{
			sprCG115AD_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 4].Value)), 4);
		}
		sprCG115AD_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 9].Value)), 4);
		sprCG115AD_Sheet1.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 10].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 10].Value))));
		sprCG115AD_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 8].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 8].Value))));
		sprCG115AD_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 11].Value)), 4);
		sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[intRow, 12].Value)), 4);
	}
}

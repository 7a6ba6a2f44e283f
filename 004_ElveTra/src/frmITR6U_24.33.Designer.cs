using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		private void FillScheduleTDS()
		{
			int tds16ARow = 0;
			int tcsRow = 0;
			int tds26QBRow = 0;
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			System.Data.DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			int i = 0;
			int num = dataTable.Rows.Count - 1;
			for (int j = 0; j <= num; j++)
			{
				if (i >= sprAdvanceTax_Sheet1.RowCount)
				{
					FarPoint.Win.Spread.SheetView sheetView = sprAdvanceTax_Sheet1;
					sheetView.RowCount++;
				}
				if (Conversion.Val(dataTable.Rows[j]["ChallanAmount"].ToString()) > 0.0)
				{
					sprAdvanceTax_Sheet1.Cells[i, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[i, 1].Text = dataTable.Rows[j]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[i, 2].Text = dataTable.Rows[j]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[i, 3].Text = dataTable.Rows[j]["ChallanNo"].ToString();
					sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dataTable.Rows[j]["ChallanAmount"].ToString());
					i++;
				}
			}
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' ;";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			num = dataTable.Rows.Count - 1;
			for (int j = 0; j <= num; j++)
			{
				if (i >= sprAdvanceTax_Sheet1.RowCount)
				{
					FarPoint.Win.Spread.SheetView sheetView2 = sprAdvanceTax_Sheet1;
					sheetView2.RowCount++;
				}
				sprAdvanceTax_Sheet1.Cells[i, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[i, 1].Text = dataTable.Rows[j]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 2].Text = dataTable.Rows[j]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 3].Text = dataTable.Rows[j]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dataTable.Rows[j]["Amount"].ToString());
				i++;
			}
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			num = dataTable.Rows.Count - 1;
			for (int j = 0; j <= num; j++)
			{
				if (i >= sprAdvanceTax_Sheet1.RowCount)
				{
					FarPoint.Win.Spread.SheetView sheetView3 = sprAdvanceTax_Sheet1;
					sheetView3.RowCount++;
				}
				sprAdvanceTax_Sheet1.Cells[i, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[i, 1].Text = dataTable.Rows[j]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 2].Text = dataTable.Rows[j]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 3].Text = dataTable.Rows[j]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[i, 4].Value = Conversion.Val(dataTable.Rows[j]["Amount"].ToString());
				i++;
			}
			sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
			dataTable = new System.Data.DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				int num2 = dataTable.Rows.Count - 1;
				for (int j = 0; j <= num2; j++)
				{
					if (tds26QBRow >= sprTDS26QB_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView sheetView4 = sprTDS26QB_Sheet1;
						sheetView4.RowCount++;
					}
					if (tds16ARow >= sprTDS16A_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView sheetView5 = sprTDS16A_Sheet1;
						sheetView5.RowCount++;
					}
					if (tcsRow >= sprTCS_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView sheetView6 = sprTCS_Sheet1;
						sheetView6.RowCount++;
					}
					if (Operators.CompareString(dataTable.Rows[j]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[j]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[tcsRow, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[tcsRow, 1].Text = dataTable.Rows[j]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 2].Text = dataTable.Rows[j]["OthPAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountCarryfd"].ToString()));
						}
						else
						{
							sprTCS_Sheet1.Cells[tcsRow, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[tcsRow, 1].Text = dataTable.Rows[j]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 8].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["SpouseAmount"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 9].Text = dataTable.Rows[j]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[tcsRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountCarryfd"].ToString()));
						}
						if (Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()) > 0.0)
						{
							sprTCS_Sheet1.Cells[tcsRow, 3].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[tcsRow, 4].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()));
						}
						tcsRow++;
					}
					else if (Operators.CompareString(dataTable.Rows[j]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(dataTable.Rows[j]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(dataTable.Rows[j]["DeductorTAN"].ToString()))
					{
						sprTDS26QB_Sheet1.Cells[tds26QBRow, 3].Text = dataTable.Rows[j]["DeductorTAN"].ToString();
						if (Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()) > 0.0)
						{
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 5].Text = dataTable.Rows[j]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()));
						}
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[j]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 1].Text = dataTable.Rows[j]["OthPAN"].ToString();
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 8].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountPaid"].ToString()));
							string description;
							switch (description = dataTable.Rows[j]["Description"].ToString())
							{
							case "from House Property":
							case "Rent Paid by Ind/HUF u/s 194IB":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
								break;
							case "from Business / Profession":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
								break;
							case "from Capital Gain":
							case "Sales of Immovable Property u/s 194IA":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
								break;
							case "from Other Sources":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
								break;
							case "from Exempt Income":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
								break;
							}
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = dataTable.Rows[j]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 14].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountPaid"].ToString()));
							string description;
							switch (description = dataTable.Rows[j]["Description"].ToString())
							{
							case "from House Property":
							case "Rent Paid by Ind/HUF u/s 194IB":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "HP";
								break;
							case "from Business / Profession":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "BP";
								break;
							case "from Capital Gain":
							case "Sales of Immovable Property u/s 194IA":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "CG";
								break;
							case "from Other Sources":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "OS";
								break;
							case "from Exempt Income":
								sprTDS26QB_Sheet1.Cells[tds26QBRow, 15].Value = "EI";
								break;
							}
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 16].Text = dataTable.Rows[j]["AmountCarryfd"].ToString();
						}
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[j]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 11].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 12].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[tds26QBRow, 13].Text = dataTable.Rows[j]["SpousePAN"].ToString();
						}
						tds26QBRow++;
					}
					else
					{
						sprTDS16A_Sheet1.Cells[tds16ARow, 3].Text = dataTable.Rows[j]["DeductorTAN"].ToString();
						if (Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()) != 0.0)
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 4].Text = dataTable.Rows[j]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[tds16ARow, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountBroughtfd"].ToString()));
						}
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[j]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[tds16ARow, 1].Text = dataTable.Rows[j]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 8].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 7].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["OthIncome"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 12].Text = dataTable.Rows[j]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountPaid"].ToString()));
							string description;
							switch (description = dataTable.Rows[j]["Description"].ToString())
							{
							case "from House Property":
							case "Rent Paid by Ind/HUF u/s 194IB":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
								break;
							case "from Business / Profession":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
								break;
							case "from Capital Gain":
							case "Sales of Immovable Property u/s 194IA":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
								break;
							case "from Other Sources":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
								break;
							case "from Exempt Income":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
								break;
							case "TDS Deducted u/s 194N":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
								break;
							}
							sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dataTable.Rows[j]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[tds16ARow, 6].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 9].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 13].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["AmountPaid"].ToString()));
							string text = dataTable.Rows[j]["Description"].ToString();
							switch (text)
							{
							case "from House Property":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "HP";
								break;
							case "from Business / Profession":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "BP";
								break;
							case "from Capital Gain":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "CG";
								break;
							case "from Other Sources":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "OS";
								break;
							case "from Exempt Income":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "EI";
								break;
							case "TDS Deducted u/s 194N":
								sprTDS16A_Sheet1.Cells[tds16ARow, 14].Value = "NA";
								break;
							}
							sprTDS16A_Sheet1.Cells[tds16ARow, 15].Text = dataTable.Rows[j]["AmountCarryfd"].ToString();
						}
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[j]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[tds16ARow, 10].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 11].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[j]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[tds16ARow, 12].Text = dataTable.Rows[j]["SpousePAN"].ToString();
						}
						tds16ARow++;
					}
				}
			}
			dataTable.Dispose();
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
		}

		private void spr115TDPaymentDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr115TDPaymentDetails;
		}

		private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txt115TD_11.Text = "";
			short num = checked((short)(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1));
			for (short num2 = 0; num2 <= num; num2 = checked((short)(num2 + 1)))
			{
				this.txt115TD_11.Text = Conversions.ToString(Conversion.Val(this.txt115TD_11.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[(int)num2, 4].Value)));
			}
		}
	}
}

using System;
using System.Data;
using System.Runtime.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private void FillHPInterestonBorrowedcapital()
		{
			TPITRMod1.strsql = $@"Select * From HPIntBorrowCap WHERE  AssesseeNo={TPITRMod1.intAssesseeNo} and AY='" + TPITRMod1.strAY + "'";
			DataTable rsMain = Connect.GetTable(TPITRMod1.strsql);
			if (rsMain.Rows.Count > 0)
			{
				for (short i = 0; i <= rsMain.Rows.Count - 1; i++)
				{
					if (i >= sprHPInterest_Sheet1.RowCount)
						sprHPInterest_Sheet1.RowCount++;

					sprHPInterest_Sheet1.Cells[i, 0].Text = rsMain.Rows[i]["HPNo"].ToString();
					sprHPInterest_Sheet1.Cells[i, 1].Text = rsMain.Rows[i]["InterestFrom"].ToString();
					sprHPInterest_Sheet1.Cells[i, 2].Text = rsMain.Rows[i]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[i, 3].Text = rsMain.Rows[i]["LoanACNo"].ToString();
					if (Information.IsDate(rsMain.Rows[i]["LoanSanctionDate"].ToString()))
					{
						sprHPInterest_Sheet1.Cells[i, 4].Text = rsMain.Rows[i]["LoanSanctionDate"].ToString();
					}
					sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(rsMain.Rows[i]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(rsMain.Rows[i]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(rsMain.Rows[i]["IntAmt"].ToString()));
				}
			}
			sprHPInterest_Change(null, null);
		}

		private void FillDepreciation()
		{
			TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
			DataTable rst;
			int testField;
			rst = Connect.GetTable(TPITRMod1.strsql);
			DataRow[] pm = rst.Select("BlockOfAsset='Plant & Machinery'", "");
			if (rst.Rows.Count > 0)
			{
				for (int x = 0; x <= sprDPM_Sheet1.RowCount - 1; x++)
				{
					for (int y = 1; y <= sprDPM_Sheet1.ColumnCount - 1; y++)
					{
						sprDPM_Sheet1.Cells[x, y].Value = 0;
					}
				}
				foreach (DataRow a in pm)
				{
					if (Conversions.ToDouble(a["DepRate"].ToString()) == 15)
					{
						testField = 1;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 30)
					{
						testField = 2;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 40)
					{
						testField = 3;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 45)
					{
						testField = 4;
					}
					else
					{
						testField = -1;
					}
					if (testField != -1)
					{

						{
							if (testField == 4)
							{
								sprDPM_Sheet1.Cells[0, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, testField].Value) + Conversion.Val(a["OpeningBal"].ToString());
								sprDPM_Sheet1.Cells[4, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, testField].Value) + Conversion.Val(a["SaleBef30Sep"].ToString());
								sprDPM_Sheet1.Cells[9, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, testField].Value) + Conversion.Val(a["DeprOn30Sep"].ToString());
								sprDPM_Sheet1.Cells[10, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, testField].Value) + Conversion.Val(a["DeprOn31Mar"].ToString());
								sprDPM_Sheet1.Cells[12, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, testField].Value) + Conversion.Val(a["AdditionalDep180Days"].ToString());
								sprDPM_Sheet1.Cells[15, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, testField].Value) + Conversion.Val(a["DepDisallow"].ToString());
								sprDPM_Sheet1.Cells[17, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, testField].Value) + Conversion.Val(a["PropAggDep"].ToString());
								sprDPM_Sheet1.Cells[18, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, testField].Value) + Conversion.Val(a["Expenditure"].ToString());
								sprDPM_Sheet1.Cells[19, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, testField].Value) + Conversion.Val(a["CapitalGainOrLoss"].ToString());
							}
							else
							{
								sprDPM_Sheet1.Cells[0, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, testField].Value) + Conversion.Val(a["OpeningBal"].ToString());
								sprDPM_Sheet1.Cells[3, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[3, testField].Value) + Conversion.Val(a["AddBef30Sep"].ToString());
								sprDPM_Sheet1.Cells[4, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, testField].Value) + Conversion.Val(a["SaleBef30Sep"].ToString());
								sprDPM_Sheet1.Cells[6, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[6, testField].Value) + Conversion.Val(a["AddAft30Sep"].ToString());
								sprDPM_Sheet1.Cells[7, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, testField].Value) + Conversion.Val(a["SaleAft30Sep"].ToString());
								sprDPM_Sheet1.Cells[9, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, testField].Value) + Conversion.Val(a["DeprOn30Sep"].ToString());
								sprDPM_Sheet1.Cells[10, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, testField].Value) + Conversion.Val(a["DeprOn31Mar"].ToString());
								sprDPM_Sheet1.Cells[11, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, testField].Value) + Conversion.Val(a["DeprOnBefore30Sep"].ToString());
								sprDPM_Sheet1.Cells[12, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, testField].Value) + Conversion.Val(a["DeprOnAfter30Sep"].ToString());
								sprDPM_Sheet1.Cells[13, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, testField].Value) + Conversion.Val(a["AdditionalDep180Days"].ToString());
								sprDPM_Sheet1.Cells[15, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, testField].Value) + Conversion.Val(a["DepDisallow"].ToString());
								sprDPM_Sheet1.Cells[17, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, testField].Value) + Conversion.Val(a["PropAggDep"].ToString());
								sprDPM_Sheet1.Cells[18, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, testField].Value) + Conversion.Val(a["Expenditure"].ToString());
								sprDPM_Sheet1.Cells[19, testField].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, testField].Value) + Conversion.Val(a["CapitalGainOrLoss"].ToString());
							}
						}
					}
				}
			}

			DataRow[] doa = rst.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");

			if (rst.Rows.Count > 0)
			{
				for (int x = 0; x <= sprDOA_Sheet1.RowCount - 1; x++)
				{
					for (int y = 1; y <= sprDOA_Sheet1.ColumnCount - 1; y++)
					{
						sprDOA_Sheet1.Cells[x, y].Value = 0;
					}
				}
				foreach (DataRow a in doa)
				{
					if (Conversions.ToDouble(a["DepRate"].ToString()) == 0 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Land", false) == 0)
					{
						testField = 1;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 5 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						testField = 2;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 10 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						testField = 3;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 40 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Building", false) == 0)
					{
						testField = 4;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 10 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
					{
						testField = 5;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 25 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
					{
						testField = 6;
					}
					else if (Conversions.ToDouble(a["DepRate"].ToString()) == 20 & Operators.CompareString(a["BlockOfAsset"].ToString(), "Ships", false) == 0)
					{
						testField = 7;
					}
					else
					{
						testField = -1;
					}
					if (testField == 1)
					{
						sprDOA_Sheet1.Cells[0, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, testField].Value) + Conversion.Val(a["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[15, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[15, testField].Value) + Conversion.Val(a["OpeningBal"].ToString());
					}
					else if (testField != -1)
					{
						sprDOA_Sheet1.Cells[0, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, testField].Value) + Conversion.Val(a["OpeningBal"].ToString());
						sprDOA_Sheet1.Cells[1, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, testField].Value) + Conversion.Val(a["AddBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[2, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, testField].Value) + Conversion.Val(a["SaleBef30Sep"].ToString());
						sprDOA_Sheet1.Cells[4, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, testField].Value) + Conversion.Val(a["AddAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[5, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, testField].Value) + Conversion.Val(a["SaleAft30Sep"].ToString());
						sprDOA_Sheet1.Cells[7, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, testField].Value) + Conversion.Val(a["DeprOn30Sep"].ToString());
						sprDOA_Sheet1.Cells[8, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, testField].Value) + Conversion.Val(a["DeprOn31Mar"].ToString());
						sprDOA_Sheet1.Cells[10, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, testField].Value) + Conversion.Val(a["DepDisallow"].ToString());
						sprDOA_Sheet1.Cells[12, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, testField].Value) + Conversion.Val(a["PropAggDep"].ToString());
						sprDOA_Sheet1.Cells[13, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, testField].Value) + Conversion.Val(a["Expenditure"].ToString());
						sprDOA_Sheet1.Cells[14, testField].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, testField].Value) + Conversion.Val(a["CapitalGainOrLoss"].ToString());
					}
				}
			}
			string value = "";
			TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' group by SectionName ";
			rst = new DataTable();
			rst.Clear();
			rst = Connect.GetTable(TPITRMod1.strsql);
			if (rst.Rows.Count > 0)
			{
				for (short i = 0; i <= rst.Rows.Count - 1; i++)
				{
					if (Operators.CompareString(rst.Rows[i]["SectionName"].ToString(), "", false) != 0)
					{
						value = rst.Rows[i]["SectionName"].ToString().Split('-')[0];
					}
					string testCase = Strings.Trim(value);

					switch (testCase)
					{
						case "35(1)(i)":
							sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(1)(ii)":
							sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(1)(iia)":
							sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(1)(iii)":
							sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(1)(iv)":
							sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(2AA)":
							sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35(2AB)":
							sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35CCC":
							sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
						case "35CCD":
							sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(rst.Rows[i]["AmtDebited"].ToString());
							sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(rst.Rows[i]["AmtAllowable"].ToString());
							break;
					}
				}
			}

			rst.Dispose();

			sprDPM_Change(null, null);
			sprDOA_Change(null, null);
		}
	}
}

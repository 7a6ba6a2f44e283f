using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		private void FillBSPLDetails(string strBSPLDetails, string strComName, string strTag, string strAccountType = "")
		{
			string strHeader = (strBSPLDetails ?? "").Replace("'", "''");
			if (Operators.CompareString(strAccountType, "", false) == 0)
			{
				TPITRMod1.strsql = string.Concat(new object[]
				{
					"Select * From FinAmountDetails Where AssesseeNo='",
					TPITRMod1.intAssesseeNo,
					"' AND FY='",
					TPITRMod1.strFY,
					"' AND Header='",
					strHeader,
					"' and AccountType<>'IASPL' and Businessname in (select BusinessName from ",
					strComName,
					" where AssesseeNo=",
					TPITRMod1.intAssesseeNo,
					" and FY='",
					TPITRMod1.strFY,
					"')"
				});
			}
			else
			{
				TPITRMod1.strsql = string.Concat(new object[]
				{
					"Select * From FinAmountDetails Where AssesseeNo='",
					TPITRMod1.intAssesseeNo,
					"' AND FY='",
					TPITRMod1.strFY,
					"' AND Header='",
					strHeader,
					"' and AccountType='IASPL'"
				});
			}
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			DataRow dataRow;
			switch (strTag)
			{
			case "PL_OthEx":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPL_OthEx.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPL_OthEx.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_BadD":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_BadD.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_BadD.Rows.Add(dataRow);
				}
				return;
			case "BS_OthReserve":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtBS_OthReserve.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtBS_OthReserve.Rows.Add(dataRow);
				}
				return;
			case "PL_BadD":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPL_BadD.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPL_BadD.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_TR_ODE":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_TR_ODE.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_TR_ODE.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_TR_OOR":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_TR_OOR.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_TR_OOR.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_OthEx":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_OthEx.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_OthEx.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_ItemsRecls":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_ItemsRecls.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_ItemsRecls.Rows.Add(dataRow);
				}
				return;
			case "PL_TR_ODE":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPL_TR_ODE.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPL_TR_ODE.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_AOI":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_AOI.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_AOI.Rows.Add(dataRow);
				}
				return;
			case "PL_AOI":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPL_AOI.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPL_AOI.Rows.Add(dataRow);
				}
				return;
			case "PLIAS_ItemsNotRecls":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPLIAS_ItemsNotRecls.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPLIAS_ItemsNotRecls.Rows.Add(dataRow);
				}
				return;
			case "PL_TR_OOR":
				for (int num = 0; num < table.Rows.Count; num++)
				{
					dataRow = dtPL_TR_OOR.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = strTag;
					dataRow["Col1"] = table.Rows[num]["Discription"].ToString();
					dataRow["Col2"] = Conversion.Val(table.Rows[num]["Amount"].ToString());
					dataRow["ITRType"] = "ITR-6";
					dtPL_TR_OOR.Rows.Add(dataRow);
				}
				return;
			default:
				return;
			}
		}

		private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
		{
			double num = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value));
			if (num <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value)))
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = num;
				num = 0.0;
			}
			else
			{
				num -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value));
			}
			if (num > 0.0)
			{
				if (num <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value)))
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = num;
					num = 0.0;
				}
				else
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value));
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
			}
			if (num > 0.0)
			{
				if (num <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value)))
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = num;
					num = 0.0;
				}
				else
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value));
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
			}
			if (num > 0.0)
			{
				if (num <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value)))
				{
					sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = num;
					num = 0.0;
				}
				else
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value));
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
			}
			if (num > 0.0)
			{
				sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = num;
				return;
			}
			sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
		}
	}
}

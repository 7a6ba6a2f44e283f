/*
 * Loads the saved deduction data for the current assessee and assessment year from the database
 * into this form's spreadsheet grids and text boxes. Fill_VIA_80Details splits the Deduction rows
 * between the general grid and a separate 80P grid, folds the 80P rows into one summary line, and
 * trims deductible amounts to a stored total. It then fills the 80IA, 80IB and 80IC text boxes.
 * FillDeduction_80GGC_80IAC_80LA fills three schedule grids the same way. Both build their SQL in
 * the shared TPITRMod1.strsql from TPITRMod1.intAssesseeNo and strAY, and call the grids' Change
 * handlers directly with null arguments once the cells are written.
 */
using System;
using System.Windows.Forms;
using ElvaTec;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using System.Linq;
using System.Data;
using ElveTra;
using Newtonsoft.Json.Linq;
using System.Data.OleDb;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private void Fill_VIA_80Details()
		{
			// a is the next free row in sprDeduction, b the next free row in spr80P, and c the
			// running total of 80P deductible amounts.
			int a = 0;
			int b = 0;
			long c = 0;
			// Single quotes in strAY are doubled so the year literal stays well formed. The
			// assessee number goes in unquoted here.
			TPITRMod1.strsql = "select Deduction,DedGrossAmt,DeductibleAmt,DedOtherInfo from Deduction where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			DataTable tblCriteria = Connect.GetTable(TPITRMod1.strsql);
			int f = tblCriteria.Rows.Count - 1;
			for (short L = 0; L <= f; L += 1)
			{
				SheetView cntRow = sprDeduction_Sheet1;
				// This check runs for every row, including 80P rows. It adds one row only once a
				// has reached the general grid's current count.
				if (a >= cntRow.RowCount)
				{
					cntRow.RowCount = cntRow.RowCount + 1;
				}
				// Only the text before the first '-' is compared, after trimming. For example,
				// "80P - Cooperative" yields "80P".
				if (tblCriteria.Rows[L]["Deduction"].ToString().Split('-').ElementAt(0).Trim() == "80P")
				{
					cntRow = spr80P_Sheet1;
					if (b >= cntRow.RowCount)
					{
						cntRow.RowCount = cntRow.RowCount + 1;
					}
					// DedOtherInfo holds the 80P clause name. It is read back from the cell and
					// turned into a code for column 1 by Fill80PBussCode.
					spr80P_Sheet1.Cells[b, 0].Text = tblCriteria.Rows[L]["DedOtherInfo"].ToString();
					cntRow = spr80P_Sheet1;
					object argc = spr80P_Sheet1.Cells[b, 0].Value;
					cntRow.Cells[b, 1].Value = Fill80PBussCode(Conversions.ToString(argc));
					// Conversion.Val reads the leading numeric part and gives 0 for non-numeric
					// text. Columns 2 and 3 both receive the same DeductibleAmt.
					spr80P_Sheet1.Cells[b, 2].Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[L]["DeductibleAmt"].ToString()));
					spr80P_Sheet1.Cells[b, 3].Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[L]["DeductibleAmt"].ToString()));
					b++;
					// The total is rounded after each addition, with Math.Round's default to-even
					// rounding. For example, 1000.4 then 500.3 gives 1000, then 1500.
					c = Conversions.ToLong(Math.Round(c + Conversion.Val(tblCriteria.Rows[L]["DeductibleAmt"].ToString())));
				}
				else
				{
					sprDeduction_Sheet1.Cells[a, 0].Text = tblCriteria.Rows[L]["Deduction"].ToString().Split('-').ElementAt(0).Trim();
					sprDeduction_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[L]["DedGrossAmt"].ToString()));
					sprDeduction_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[L]["DeductibleAmt"].ToString()));
					a++;
				}
			}
			// Each 80P row found is summarised as one "80P" line placed after the other
			// deductions, with gross and deductible both set to the total.
			if (c != 0)
			{
				var _with2 = sprDeduction_Sheet1;
				_with2.Cells[a, 0].Text = "80P";
				_with2.Cells[a, 1].Text = Conversions.ToString(c);
				_with2.Cells[a, 2].Text = Conversions.ToString(c);
			}
			sprDeduction_Change(null, null);
			spr80P_Change(null, null);
			// The text box is compared only after the handler calls above have run. Capping
			// happens only when it exceeds DeductibleAmtTotal in the first tax-details row.
			if (dtTaxDetails.Rows.Count > 0)
			{
				if (Conversion.Val(txtTotalDeductionAllowable.Text) > Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString()))
				{
					double d = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
					int g = sprDeduction_Sheet1.NonEmptyRowCount - 1;
					a = 0;
					// d is a budget spent row by row. With d = 1000 and amounts 600, 700, 300: row
					// 0 leaves d = 400, row 1 is cut to 400 and d becomes 0, row 2 is set to 0.
					// Every row after the budget runs out is therefore zeroed.
					for (; a <= g; a++)
					{
						if (Conversion.Val(sprDeduction_Sheet1.Cells[a, 2].Value) >= d & d >= 0)
						{
							sprDeduction_Sheet1.Cells[a, 2].Value = d;
							d = 0;
						}
						else
						{
							d -= Conversion.Val(sprDeduction_Sheet1.Cells[a, 2].Value);
						}
					}
				}
			}
			// Runs again because the capping loop may have changed column 2.
			sprDeduction_Change(null, null);


			// Only the first returned row is used for 80IA and 80IB.
			TPITRMod1.strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			tblCriteria = new DataTable();
			tblCriteria = Connect.GetTable(TPITRMod1.strsql);
			if (tblCriteria.Rows.Count > 0)
			{
				txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtInfraStructure"].ToString()));
				txtPOWER.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtPower"].ToString()));
			}
			TPITRMod1.strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			tblCriteria = new DataTable();
			tblCriteria = Connect.GetTable(TPITRMod1.strsql);
			if (tblCriteria.Rows.Count > 0)
			{
				txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtJammuKashmir"].ToString()));
				txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtMineralOil"].ToString()));
				txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtHouseProjects"].ToString()));
				txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtPackaging"].ToString()));
				txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(tblCriteria.Rows[0]["AmtChainFacility"].ToString()));
			}

			// Unlike the queries above, the assessee number is quoted as a string here.
			TPITRMod1.strsql = "select * from DeductionSec80IC where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			tblCriteria = new DataTable();
			tblCriteria = Connect.GetTable(TPITRMod1.strsql);
			int h = tblCriteria.Rows.Count - 1;
			for (a = 0; a <= h; a += 1)
			{
				// Each SrNo value selects one text box. Values without a case, such as "3", are
				// ignored. DeductionAmt is copied as raw text without Conversion.Val.
				switch (tblCriteria.Rows[a]["SrNo"].ToString() ?? "")
				{
					case "0":
						{
							txtINDSTRL_SIKKIM.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "1":
						{
							txtINDSRTL_HP.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "2":
						{
							txtINDSRTL_UTTARANCHAL.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "4":
						{
							txtINDSRTL_ASSAM.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "5":
						{
							txtINDSRTL_ARUNPRADESH.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "6":
						{
							txtINDSRTL_MANIPUR.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "7":
						{
							txtINDSRTL_MIZORAM.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "8":
						{
							txtINDSRTL_MEGHALAYA.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "9":
						{
							txtINDSRTL_NAGALND.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}

					case "10":
						{
							txtINDSRTL_TRIPURA.Text = tblCriteria.Rows[a]["DeductionAmt"].ToString();
							break;
						}
				}
			}
			tblCriteria.Dispose();
		}
		/// <summary>
		/// Fills the 80GGC contribution grid, the 80IAC schedule and the 80LA schedule for the
		/// current assessee and year. Each grid's columns are copied from the table as raw text.
		/// </summary>
		private void FillDeduction_80GGC_80IAC_80LA()
		{
			//Deduction_80GGC
			DataTable strDTGGC = new DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			strDTGGC = new DataTable();
			strDTGGC = Connect.GetTable(TPITRMod1.strsql);
			int h = strDTGGC.Rows.Count - 1;
			// i is not declared in this method, so the loop uses a variable from elsewhere in the
			// class and leaves it set to the row count afterwards.
			for (i = 0; i <= h; i += 1)
			{
				// The grid grows while i is at or past its second-to-last row, which keeps one
				// empty row beyond the data. For example, with RowCount 3, i = 2 makes it 4.
				if (i >= (spr80GGC_Sheet1.RowCount - 1))
				{
					spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
				}
				spr80GGC_Sheet1.Cells[i, 0].Text = strDTGGC.Rows[i]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[i, 1].Text = strDTGGC.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = strDTGGC.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = strDTGGC.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = strDTGGC.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = strDTGGC.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = strDTGGC.Rows[i]["IFSCCode"].ToString();
			}

			//Deduction_80IAC
			spr80GGC_Change(null, null);
			// The same DataTable variable is reused for each schedule's query result.
			TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			strDTGGC = Connect.GetTable(TPITRMod1.strsql);
			if (strDTGGC.Rows.Count > 0)
			{
				// Conversions.ToShort throws if the row count exceeds the range of short.
				short h1 = Conversions.ToShort(strDTGGC.Rows.Count - 1);
				for (short j = 0; j <= h1; j += 1)
				{
					// Same growth rule as the 80GGC grid, leaving one spare row after the last
					// record.
					if (j >= (sprSch80IAC_Sheet1.RowCount - 1))
					{
						sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
					}
					sprSch80IAC_Sheet1.Cells[j, 0].Text = strDTGGC.Rows[j]["DateIncorporation"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 1].Text = strDTGGC.Rows[j]["NatureofBuss"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 2].Text = strDTGGC.Rows[j]["CertificateNo"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 3].Text = strDTGGC.Rows[j]["FirstAY"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 4].Text = strDTGGC.Rows[j]["DeductionAmt"].ToString();
				}
			}

			//Deduction_80LA
			TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
			strDTGGC = Connect.GetTable(TPITRMod1.strsql);
			if (strDTGGC.Rows.Count > 0)
			{
				short h2 = Conversions.ToShort(strDTGGC.Rows.Count - 1);
				for (short j = 0; j <= h2; j += 1)
				{
					if (j >= (sprsch80LA_Sheet1.RowCount - 1))
					{
						sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
					}
					sprsch80LA_Sheet1.Cells[j, 0].Text = strDTGGC.Rows[j]["Typeofentity"].ToString();
					sprsch80LA_Sheet1.Cells[j, 1].Text = strDTGGC.Rows[j]["TypeofIncome"].ToString();
					sprsch80LA_Sheet1.Cells[j, 2].Text = strDTGGC.Rows[j]["AuthoReigistration"].ToString();
					sprsch80LA_Sheet1.Cells[j, 3].Text = strDTGGC.Rows[j]["DateofRegist"].ToString();
					sprsch80LA_Sheet1.Cells[j, 4].Text = strDTGGC.Rows[j]["RegistrationNo"].ToString();
					sprsch80LA_Sheet1.Cells[j, 5].Text = strDTGGC.Rows[j]["FirstAY"].ToString();
					sprsch80LA_Sheet1.Cells[j, 6].Text = strDTGGC.Rows[j]["DeductionAmt"].ToString();
				}
			}
			// No Change handler is called for the 80IAC grid in this method, only for 80GGC and
			// 80LA.
			sprsch80LA_Change(null, null);
			strDTGGC.Dispose();
		}
		/// <summary>
		/// Maps an exact 80P clause name, from "Sec80P2ai" through "Sec80P2f", to a code from 23001
		/// to 23013. Any other string is returned unchanged. A null input matches no case and comes
		/// back as null.
		/// </summary>
		private string Fill80PBussCode(string strP)
		{
            string buscode = strP;
            switch (buscode ?? "")
            {
                case "Sec80P2ai":
                    {
                        strP = "23001";
                        break;
                    }

                case "Sec80P2aii":
                    {
                        strP = "23002";
                        break;
                    }

                case "Sec80P2aiii":
                    {
                        strP = "23003";
                        break;
                    }

                case "Sec80P2aiv":
                    {
                        strP = "23004";
                        break;
                    }

                case "Sec80P2av":
                    {
                        strP = "23005";
                        break;
                    }

                case "Sec80P2avi":
                    {
                        strP = "23006";
                        break;
                    }

                case "Sec80P2avii":
                    {
                        strP = "23007";
                        break;
                    }

                case "Sec80P2b":
                    {
                        strP = "23008";
                        break;
                    }

                case "Sec80P2ci":
                    {
                        strP = "23009";
                        break;
                    }

                case "Sec80P2cii":
                    {
                        strP = "23010";
                        break;
                    }

                case "Sec80P2d":
                    {
                        strP = "23011";
                        break;
                    }

                case "Sec80P2e":
                    {
                        strP = "23012";
                        break;
                    }

                case "Sec80P2f":
                    {
                        strP = "23013";
                        break;
                    }
            }
            return strP;
		}
	}
}

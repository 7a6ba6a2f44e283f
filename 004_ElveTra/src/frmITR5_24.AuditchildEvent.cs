/*
 * Event handlers for this form's spread grids and total boxes. Each grid's MouseDown handler
 * records that grid in the shared TPITRMod1.activeSpread, and the row-delete menu handler acts on
 * whichever grid was stored there last, then re-runs a change handler to recompute totals. Other
 * handlers resize grids on focus, add rows when entry advances past the end, split combo text, and
 * keep running sums in text boxes. The save button writes balance-sheet and P&L data, then
 * rebuilds the FinAmountDetails rows for the assessee and financial year from six in-memory
 * tables.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_24
	{
		/// <summary>
		/// Deletes rows from the grid most recently stored in TPITRMod1.activeSpread by one of the
		/// MouseDown handlers below, so a grid must be clicked before this menu item means anything
		/// for it.
		/// </summary>
		private void DeleteRowToolStripMenuItem_Click(object sender, EventArgs e)
		{
			// The house property grid is excluded: the method returns before any row is deleted.
			if (TPITRMod1.activeSpread.Name == "sprHouseProperty")
			{
				return;
			}
			// Rows are removed first so that the change handler called next recomputes from the
			// remaining rows; both arguments are passed as null, so a handler reached this way
			// must work from the sheet's contents alone.
			TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
			switch (TPITRMod1.activeSpread.Name)
			{
				// For this grid the rows are deleted but nothing is recalculated.
				case "sprCGDeduct":
					break;
				case "sprOSOther":
					sprOSOther_Change(null, null);
					break;
				// This grid re-runs sprOS2's change handler, not one named after itself.
				case "sprDTAA":
					sprOS2_Change(null, null);
					break;
				case "sprDeduction":
					sprDeduction_Change(null, null);
					break;
				case "spr80GA":
					spr80GA_Change(null, null);
					break;
				case "spr80GB":
					spr80GB_Change(null, null);
					break;
				case "spr80GC":
					spr80GC_Change(null, null);
					break;
				case "spr80GD":
					spr80GD_Change(null, null);
					break;
				case "sprIncChargebleIT3":
					sprIncChargebleIT3_Change(null, null);
					break;
				case "sprAdvanceTax":
					sprAdvanceTax_Change(null, null);
					break;
				case "sprTDS16A":
					sprTDS16A_Change(null, null);
					break;
				case "sprTDS26QB":
					sprTDS26QB_Change(null, null);
					break;
				case "sprTCS":
					sprTCS_Change(null, null);
					break;
				case "sprITR2SchdTR":
					sprITR2SchdTR_Change(null, null);
					break;
				case "sprOS2":
					sprOS2_Change(null, null);
					break;
				case "sprSchUD":
					sprSchUD_Change(null, null);
					break;
				case "sprITRDetails":
					sprITRDetails_Change(null, null);
					break;
				case "sprSch10AA":
					sprSch10AA_Change(null, null);
					break;
				case "sprMemberInfo":
					sprMemberInfo_Change(null, null);
					break;
				case "sprPTI":
					sprPTI_Change(null, null);
					break;
				case "spr80GGA":
					spr80GGA_Change(null, null);
					break;
				case "spr80RA":
					spr80RA_Change(null, null);
					break;
				case "sprCGDeduction54D":
					sprCGDeduction54D_Change(null, null);
					break;
				case "sprCGDeduction54EC":
					sprCGDeduction54EC_Change(null, null);
					break;
				case "sprCGDeduction54G":
					sprCGDeduction54G_Change(null, null);
					break;
				case "sprOSSI":
					sprOSSI_Change(null, null);
					break;
				case "sprSchICDS":
					sprSchICDS_Change(null, null);
					break;
				case "spr80P":
					spr80P_Change(null, null);
					break;
				case "sprVDA":
					sprVDA_Change(null, null);
					break;
				case "spr80GGC":
					spr80GGC_Change(null, null);
					break;
				case "sprsch80LA":
					sprsch80LA_Change(null, null);
					break;
				case "spr115TDPaymentDetails":
					spr115TDPaymentDetails_Change(null, null);
					break;
				case "sprEmtDTAA":
					sprEmtDTAA_Change(null, null);
					break;
				// This grid is recalculated through sprExempt_Change.
				case "sprOtherExemptDetails":
					sprExempt_Change(null, null);
					break;
				case "sprSTCG4":
					sprSTCG4_Change(null, null);
					break;
				case "sprDeduct9":
					sprDeduct9_Change(null, null);
					break;
			// Grids with no case here, such as sprAuditReport, lose their rows with no
			// recalculation.
			default:break;}
		}

		/// <summary>
		/// Each MouseDown handler from here on only stores its own grid as the active one for the
		/// delete menu item.
		/// </summary>
		private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITRDetails;
		}

		private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54D;
		}

		private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54EC;
		}

		private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54G;
		}

		private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54GA;
		}

		private void sprCGSetOffLOsses_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGSetOffLOsses;
		}

		private void sprSetOffCY_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSetOffCY;
		}

		private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSOther;
		}

		private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSSI;
		}

		private void sprCurrYearSetoff_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCurrYearSetoff;
		}

		private void sprSetoffBfLosses_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSetoffBfLosses;
		}

		private void sprBfCfLosses_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBfCfLosses;
		}

		private void spr80RA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80RA;
		}

		private void spr80P_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80P;
		}

		private void sprSchAMTC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchAMTC;
		}

		private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchIFPartenerDetail;
		}

		private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEIagri;
		}

		private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherExemptDetails;
		}

		private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEmtDTAA;
		}

		private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA2;
		}

		private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA3;
		}

		private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA4;
		}

		private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCG112A;
		}

		private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCG115AD;
		}

		private void sprValidation_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprValidation;
		}

		private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprUnlisted;
		}

		private void sprAuditReport_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAuditReport;
		}

		private void sprGST_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGST;
		}

		private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBankForeign;
		}

		private void sprOSAccruDtls_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSAccruDtls;
		}



		/// <summary>
		/// Rebuilds two totals from scratch: both boxes are set to 0, then columns 5 and 6 of each
		/// row are added in turn, reading the running total back from the box with Val each time.
		/// Rows up to NonEmptyRowCount are visited, so a blank row between filled rows adds 0;
		/// non-numeric text also counts as 0. Example: column 5 values 100 and 250 give 350. The
		/// counter i is a class member, not a local.
		/// </summary>
		private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalAmtOfShare.Text = Conversions.ToString(0);
			txtCapitalBalance.Text = Conversions.ToString(0);
			int loopTo = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo; i++)
			{
				txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value)));
				txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value)));
			}
		}

		/// <summary>
		/// When the user moves forward past the end of the sheet, one row is appended so entry can
		/// continue; moving backward adds nothing.
		/// </summary>
		private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprAuditReport_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// The grid is handed to MaximiseSpread while it has focus and to MinimisedSprad when focus
		/// leaves; the same pairing repeats for the grids below.
		/// </summary>
		private void spr80GGA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GGA);
		}

		private void spr80GGA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GGA);
		}

		/// <summary>
		/// Same row-appending rule as the audit report grid, applied to spr80RA.
		/// </summary>
		private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80RA_Sheet1.RowCount += 1;
			}
		}

		private void sprsch80LA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprsch80LA);
		}

		private void sprsch80LA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprsch80LA);
		}

		private void sprSch80IAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSch80IAC);
		}

		private void sprSch80IAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSch80IAC);
		}

		private void spr80GGC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GGC);
		}

		private void spr80GGC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GGC);
		}

		private void spr80RA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80RA);
		}

		private void spr80RA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80RA);
		}

		/// <summary>
		/// After a combo selection, text like "A1 - Item" in column 2 is split at the hyphen: "A1"
		/// stays in column 2 and "Item" goes to column 3, both trimmed. Only the first two pieces
		/// are used, so "A-B-C" gives "A" and "B". Once rewritten, column 2 has no hyphen, so a
		/// later close-up on that row leaves it unchanged.
		/// </summary>
		private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string combo;
			combo = "";

			if(sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
					combo = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
					sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(combo, "-")[0]);
					sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(combo, "-")[1]);

			}
		}

		/// <summary>
		/// Column 7 receives the smaller of columns 5 and 6, compared numerically with Val; on a
		/// tie column 6 is copied. The raw cell value is copied, not the Val result. Example: 500
		/// and 300 put 300 in column 7.
		/// </summary>
		private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)), 
				RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
		}

		/// <summary>
		/// Only a Yes answer saves: balance sheet first, then P&amp;L, then the FinAmountDetails
		/// rebuild, all keyed by the current assessee number.
		/// </summary>
		private void btnSavePL_Click(object sender, EventArgs e)
		{
			if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
			{
				clsSaveData _SaveData = new clsSaveData();
				_SaveData.SaveBSFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
				_SaveData.SavePLFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
				SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
			}
		}

		/// <summary>
		/// Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. a'b
		/// becomes a''b; null becomes an empty string.
		/// </summary>
		private static string SqlText(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		/// <summary>
		/// Replaces this assessee's FinAmountDetails rows for the current financial year with rows
		/// built from six in-memory tables.
		/// </summary>
		private void SavePL_BS_DetailsinFin(long intFinAss)
		{
			int i;
			// The delete runs before the select below, so the table fetched next is empty and the
			// rows added here replace the old ones instead of adding to them.
			TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + SqlText(TPITRMod1.strFY) + "'";
			Connect.RunSql(TPITRMod1.strsql);
			// This query returns only the column layout after the delete; its text stays in strsql
			// and is passed to UpdateDataSet at the end.
			TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + SqlText(TPITRMod1.strFY) + "'";
			System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			System.Data.DataRow dr;
			// For each P&L table, Description is turned into a label by GetHeaderText, Col1
			// becomes Discription and Col2 becomes Amount, with AccountType "PL" and an empty
			// BusinessName; values are stored through ToString.
			int loopTo = dtPL_AOI.Rows.Count - 1;
			for (i = 0; i <= loopTo; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["FY"] = TPITRMod1.strFY;
				dr["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
				dr["BusinessName"] = "";
				dr["AccountType"] = "PL";
				dr["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
				dr["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
				dt.Rows.Add(dr);
			}
			int loopTo1 = dtPL_OthEx.Rows.Count - 1;
			for (i = 0; i <= loopTo1; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["FY"] = TPITRMod1.strFY;
				dr["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
				dr["BusinessName"] = "";
				dr["AccountType"] = "PL";
				dr["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
				dr["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
				dt.Rows.Add(dr);
			}
			int loopTo2 = dtPL_BadD.Rows.Count - 1;
			for (i = 0; i <= loopTo2; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["FY"] = TPITRMod1.strFY;
				dr["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
				dr["BusinessName"] = "";
				dr["AccountType"] = "PL";
				dr["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
				dr["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
				dt.Rows.Add(dr);
			}
			// Unlike the other loops, rows here fill AY, Description, Col1 to Col10 and ITRType,
			// and Description is fixed to "PLBaddbts" instead of passing through GetHeaderText.
			int loopTo3 = dtPL_OthBadD.Rows.Count - 1;
			for (i = 0; i <= loopTo3; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["AY"] = TPITRMod1.strFY;
				dr["Description"] = "PLBaddbts";
				dr["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
				dr["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
				dr["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
				dr["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
				dr["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
				dr["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
				dr["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
				dr["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
				dr["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
				dr["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
				dr["ITRType"] = "";
				dt.Rows.Add(dr);
			}
			int loopTo4 = dtPL_TR_OOR.Rows.Count - 1;
			for (i = 0; i <= loopTo4; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["FY"] = TPITRMod1.strFY;
				dr["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
				dr["BusinessName"] = "";
				dr["AccountType"] = "PL";
				dr["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
				dr["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
				dt.Rows.Add(dr);
			}
			int loopTo5 = dtPL_TR_ODE.Rows.Count - 1;
			for (i = 0; i <= loopTo5; i++)
			{
				dr = dt.NewRow();
				dr["AssesseeNo"] = intFinAss.ToString();
				dr["FY"] = TPITRMod1.strFY;
				dr["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
				dr["BusinessName"] = "";
				dr["AccountType"] = "PL";
				dr["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
				dr["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
				dt.Rows.Add(dr);
			}
			// Writes the newly added rows back using the select text that produced the table.
			Connect.UpdateDataSet(TPITRMod1.strsql, dt);
		}

		/// <summary>
		/// Maps six section codes to display labels, e.g. "PL_BadD" gives "Bad debts-PL Account";
		/// any other string, including null, comes back unchanged.
		/// </summary>
		public string GetHeaderText(string Header)
		{
			switch (Header)
			{
				case "PL_AOI":
					{
						Header = "Any other income-PL Account";
						break;
					}

				case "PL_OthEx":
					{
						Header = "Other Expences-PL Account";
						break;
					}

				case "PL_BadD":
					{
						Header = "Bad debts-PL Account";
						break;
					}

				case "PL_OthBadD":
					{
						Header = "PLBaddbts";
						break;
					}

				case "PL_TR_OOR":
					{
						Header = "Other operating revenues-Trading";
						break;
					}

				case "PL_TR_ODE":
					{
						Header = "Other direct expenses-Trading";
						break;
					}
			}

			return Header;
		}

		/// <summary>
		/// Sums five boxes with Val, so blank or non-numeric text counts as 0; e.g. 100, blank, 50,
		/// 0 and 25 give 175.
		/// </summary>
		private void txtINDSRTL_JK_TextChanged(object sender, EventArgs e)
		{
			txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_JK.Text) + Conversion.Val(txtCOMM_PROD.Text) + Conversion.Val(txtHOUSING_PROJECT.Text) + Conversion.Val(txtFRIUTS_VEGTBLE.Text) + Conversion.Val(txtSTOR_TRANS.Text));
		}

		/// <summary>
		/// One of the inputs is the north-east total written by the ASSAM handler below, so that
		/// box must be filled before this sum is current.
		/// </summary>
		private void txtINDSTRL_SIKKIM_TextChanged(object sender, EventArgs e)
		{
			txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(txtINDSTRL_SIKKIM.Text) + Conversion.Val(txtINDSRTL_HP.Text) + Conversion.Val(txtINDSRTL_UTTARANCHAL.Text) + Conversion.Val(txtTotDeductInNorthEast.Text));
		}

		private void txtINDSRTL_ASSAM_TextChanged(object sender, EventArgs e)
		{
			// Adds the seven state boxes; its result feeds the sum in the SIKKIM handler above.
			txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_ASSAM.Text) + Conversion.Val(txtINDSRTL_ARUNPRADESH.Text) + Conversion.Val(txtINDSRTL_MANIPUR.Text) + Conversion.Val(txtINDSRTL_MIZORAM.Text) + Conversion.Val(txtINDSRTL_MEGHALAYA.Text) + Conversion.Val(txtINDSRTL_NAGALND.Text) + Conversion.Val(txtINDSRTL_TRIPURA.Text));
		}

		private void txtDeductClaimSec6A_TextChanged(object sender, EventArgs e)
		{
			// The total written here is an input to the sum in the item 13 handler below.
			txtAMTTotal.Text = Conversions.ToString(Conversion.Val(txtDeductClaimSec6A.Text) + Conversion.Val(txtDeductClaimSec10AA.Text) + Conversion.Val(txtDeductClaimSec35AD.Text));
		}

		private void txtTotalIncItem13_TextChanged(object sender, EventArgs e)
		{
			// Adds item 13 to the total from the section 6A handler; if txtAMTTotal changes later,
			// this result stays stale until item 13 changes again.
			txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(txtTotalIncItem13.Text) + Conversion.Val(txtAMTTotal.Text));
		}
	}
}

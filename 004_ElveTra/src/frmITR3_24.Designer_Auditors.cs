/*
 * Loads the saved deduction, audit and business-information records of the current assessee and
 * assessment year into the form's grids and controls, and keeps the other-sources income totals in
 * step as fields change. Every query filters on ElveTra.TPITRMod1.intAssesseeNo and strAY, so
 * those two values must be set before either loader runs. The loaders write cell text row by row
 * from DataTables returned by Connect.GetTable, growing each grid when the data outruns it. The
 * handlers further down rebuild one total from other text boxes each time they fire;
 * Conversion.Val reads each box, so an empty or non-numeric box counts as 0.
 */
using System;
using System.Data;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		public void FillDeduction80GGC_80DD_80U()
		{
			DataTable rs = new DataTable();
			// The assessment year has its single quotes doubled before being placed inside the
			// quoted literal; the assessee number is concatenated unquoted, as a number.
			ElveTra.TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				// Growing while i >= RowCount - 1 leaves one blank row after the data: with
				// RowCount 3, writing row 2 first raises RowCount to 4, so row 3 stays empty for
				// new input.
				if (i >= (spr80GGC_Sheet1.RowCount - 1))
				{
					spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
				}
				// A date cell is written only when the stored value parses as a date; otherwise
				// the cell keeps whatever text it already had.
				if (Information.IsDate(rs.Rows[i]["ContributionDate"]))
				{
					spr80GGC_Sheet1.Cells[i, 0].Text = rs.Rows[i]["ContributionDate"].ToString();
				}
				spr80GGC_Sheet1.Cells[i, 1].Text = rs.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = rs.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = rs.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = rs.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = rs.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = rs.Rows[i]["IFSCCode"].ToString();
			}
			// The 80GGC grid's change handler is called directly with null arguments so that
			// whatever it derives from the grid reflects the rows just loaded; the 80DD and 80U
			// grids get no such call here.
			spr80GGC_Change(null, null);

			ElveTra.TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				if (i >= (spr80DD_Sheet1.RowCount - 1))
				{
					spr80DD_Sheet1.RowCount = spr80DD_Sheet1.RowCount + 1;
				}
				spr80DD_Sheet1.Cells[i, 0].Text = rs.Rows[i]["DisableNature"].ToString();
				spr80DD_Sheet1.Cells[i, 1].Text = rs.Rows[i]["DeductionAmount"].ToString();
				spr80DD_Sheet1.Cells[i, 2].Text = rs.Rows[i]["DependType"].ToString();
				spr80DD_Sheet1.Cells[i, 3].Text = rs.Rows[i]["DependPAN"].ToString();
				spr80DD_Sheet1.Cells[i, 4].Text = rs.Rows[i]["DependAadhaar"].ToString();
				if (Information.IsDate(rs.Rows[i]["FrmFilingDate"]))
				{
					spr80DD_Sheet1.Cells[i, 5].Text = rs.Rows[i]["FrmFilingDate"].ToString();
				}
				spr80DD_Sheet1.Cells[i, 6].Text = rs.Rows[i]["frmAckNo"].ToString();
				spr80DD_Sheet1.Cells[i, 7].Text = rs.Rows[i]["UDIDNo"].ToString();
			}

			// 80U uses the same one-spare-row growth rule as the 80GGC and 80DD grids above.
			ElveTra.TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			string FilingDate;
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				if (i >= (spr80U_Sheet1.RowCount - 1))
				{
					spr80U_Sheet1.RowCount = spr80U_Sheet1.RowCount + 1;
				}
				spr80U_Sheet1.Cells[i, 0].Text = rs.Rows[i]["DisableNature"].ToString();
				spr80U_Sheet1.Cells[i, 1].Text = rs.Rows[i]["DeductionAmount"].ToString();
				// FilingDate is reset for every row, so a non-date value blanks the filing-date
				// cell instead of leaving earlier text in it, unlike the 80DD loop.
				FilingDate = "";
				if (Information.IsDate(rs.Rows[i]["FrmFilingDate"]))
				{
					FilingDate = rs.Rows[i]["FrmFilingDate"].ToString();
				}
				spr80U_Sheet1.Cells[i, 2].Text = FilingDate;
				spr80U_Sheet1.Cells[i, 3].Text = rs.Rows[i]["frmAckNo"].ToString();
				spr80U_Sheet1.Cells[i, 4].Text = rs.Rows[i]["UDIDNo"].ToString();
			}
		}
		void FillAuditorDetails_OI_QD()
		{
			// The list is emptied first so that repeated loads do not pile up duplicate auditor
			// names.
			txtAuditorName.Items.Clear();

			ElveTra.TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
			DataTable rs = new DataTable();
			int i;
			string FileName;
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				// Each auditor name stored in the master table becomes a dropdown entry; only the
				// Add call has an effect here.
				Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add((rs.Rows[i][0].ToString()))));
			}
			ElveTra.TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " And AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			// Only the first BussOtherInfo row is read; with no row, the else branch puts defaults
			// into the main selectors.
			if (rs.Rows.Count > 0)
			{
				// Boolean columns turn into "True" or "False" through ToString, and compare mode 0
				// is binary and case-sensitive, so only exactly "True" counts; DBNull becomes ""
				// and falls into the else branch.
				if (Strings.StrComp(rs.Rows[0]["LiableSec44AA"].ToString(), "True", 0) == 0)
				{
					cboSec44AAYesNo.Text = "Yes";
				}
				else
				{
					cboSec44AAYesNo.Text = "No";
				}
				if (Strings.StrComp(rs.Rows[0]["LiableSec44AB"].ToString(), "True", 0) == 0)
				{
					cboSec44ABabYesNo.Text = "Yes";
					ElveTra.TPITRMod1.strTaxAudit44AB = "Yes";
                    // The due-date selector follows the 44AB answer (index 1 when liable, 0 when
                    // not); a 92E audit row found further down overrides it with index 2.
                    cboITRDueDate.SelectedIndex = 1;
				}
				else
				{
					cboSec44ABabYesNo.Text = "No";
                    cboITRDueDate.SelectedIndex = 0;
                }
				// No else branch here: cboAccountant is only ever set to "Yes" and otherwise keeps
				// its current text.
				if (Strings.StrComp(rs.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", 0) == 0)
				{
					cboAccountant.Text = "Yes";
				}
				mskFurnishingDate.Text = rs.Rows[0]["AuditFurnishDate"].ToString();
				if (!Information.IsDBNull(rs.Rows[0]["AuditorName"]))
				{
					// The saved auditor name is also added as a list item so that setting Text on
					// the next line matches an entry even when the name is missing from the master
					// list.
					Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add((rs.Rows[0]["AuditorName"].ToString()))));
					txtAuditorName.Text = rs.Rows[0]["AuditorName"].ToString();
				}
				txtAuditorMembershipNo.Text = rs.Rows[0]["AuditorMemNo"].ToString();
				mskDateofAuditReport1.Text = rs.Rows[0]["AuditDate"].ToString();
				txtAuditorNameProprietorshipFirm.Text = rs.Rows[0]["AuditorFirmName"].ToString();
				mskAudFrmPAN.Text = rs.Rows[0]["AuditorPAN"].ToString();
				txtAuditFirmRegNo.Text = rs.Rows[0]["FirmRegNo"].ToString();
				txtAudFrmAadhaar.Text = rs.Rows[0]["AudFrmAadhaar"].ToString();
				txtAuditReportAckNo.Text = rs.Rows[0]["AuditAckNo"].ToString();
				txtAuditReportUDIN.Text = rs.Rows[0]["UDINNo"].ToString();
				if (Strings.StrComp(rs.Rows[0]["TurnOver44AB"].ToString(), "True", 0) == 0)
				{
					chk44ABsales.Checked = true;
				}
				else
				{
					chk44ABsales.Checked = false;
				}
				if (Strings.StrComp(rs.Rows[0]["Sec44AD"].ToString(), "True", 0) == 0)
				{
					chk44AD.Checked = true;
				}
				else
				{
					chk44AD.Checked = false;
				}
				if (Strings.StrComp(rs.Rows[0]["Sec44ADA"].ToString(), "True", 0) == 0)
				{
					chk44ADA.Checked = true;
				}
				else
				{
					chk44ADA.Checked = false;
				}
				if (Strings.StrComp(rs.Rows[0]["Sec44AE"].ToString(), "True", 0) == 0)
				{
					chk44AE.Checked = true;
				}
				else
				{
					chk44AE.Checked = false;
				}
				if (Strings.StrComp(rs.Rows[0]["Sec44BB"].ToString(), "True", 0) == 0)
				{
					chk44BB.Checked = true;
				}
				else
				{
					chk44BB.Checked = false;
				}
				if (Strings.StrComp(rs.Rows[0]["OtherOption"].ToString(), "True", 0) == 0)
				{
					chk44ABOther.Checked = true;
				}
				else
				{
					chk44ABOther.Checked = false;
				}
				sprOI_Sheet1.Cells[0, 4].Text = rs.Rows[0]["MethodOfAccounting"].ToString();
				// An empty method of accounting falls back to "Mercantile", the same default the
				// else branch applies when no record exists.
				if (Strings.StrComp(sprOI_Sheet1.Cells[0, 4].Text, "", 0) == 0)
				{
					sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
				}
				if (Strings.StrComp(rs.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", 0) == 0)
				{
					sprOI_Sheet1.Cells[1, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[5, 4].Text = rs.Rows[0]["RawMaterial"].ToString();
				sprOI_Sheet1.Cells[6, 4].Text = rs.Rows[0]["FinishedGoods"].ToString();
				if (Strings.StrComp(rs.Rows[0]["ChangeInStockValuation"].ToString(), "True", 0) == 0)
				{
					sprOI_Sheet1.Cells[7, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[7, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[8, 4].Text = rs.Rows[0]["EffectOnPLFromValuation"].ToString();
				sprOI_Sheet1.Cells[11, 4].Text = rs.Rows[0]["AmtSec28"].ToString();
				sprOI_Sheet1.Cells[12, 4].Text = rs.Rows[0]["Credits"].ToString();
				sprOI_Sheet1.Cells[13, 4].Text = rs.Rows[0]["EscalationClaims"].ToString();
				sprOI_Sheet1.Cells[14, 4].Text = rs.Rows[0]["OtherItem"].ToString();
				sprOI_Sheet1.Cells[15, 4].Text = rs.Rows[0]["CapitalReceipt"].ToString();
				sprOI_Sheet1.Cells[90, 4].Text = rs.Rows[0]["ExciseDuty"].ToString();
				sprOI_Sheet1.Cells[91, 4].Text = rs.Rows[0]["ServiceTax"].ToString();
				sprOI_Sheet1.Cells[92, 4].Text = rs.Rows[0]["VAT"].ToString();
				sprOI_Sheet1.Cells[93, 4].Text = rs.Rows[0]["CGST"].ToString();
				sprOI_Sheet1.Cells[94, 4].Text = rs.Rows[0]["SGST"].ToString();
				sprOI_Sheet1.Cells[95, 4].Text = rs.Rows[0]["IGST"].ToString();
				sprOI_Sheet1.Cells[96, 4].Text = rs.Rows[0]["UTGST"].ToString();
				sprOI_Sheet1.Cells[97, 4].Text = rs.Rows[0]["OtherTax"].ToString();

				// The prior-period income cell is filled from the database only when its current
				// value evaluates to 0 (Val of "" is 0), so a non-zero value already in the cell
				// is kept.
				if (Conversion.Val(sprOI_Sheet1.Cells[103, 4].Text) == 0)
				{
					sprOI_Sheet1.Cells[103, 4].Text = rs.Rows[0]["IncomePriorPeriod"].ToString();
				}
			}
			else
			{
				// strTaxAudit44AB is left unchanged here; only the Yes paths in this file assign
				// it.
				cboSec44AAYesNo.Text = "No";
				cboSec44ABabYesNo.Text = "No";
				sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
				sprOI_Sheet1.Cells[1, 4].Text = "No";
				sprOI_Sheet1.Cells[7, 4].Text = "No";
                cboITRDueDate.SelectedIndex = 0;
            }

			ElveTra.TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " And AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			if (rs.Rows.Count > 0)
			{
				cboAuditSec.Text = "Yes";
				// j counts grid rows apart from i, so 92E records, which go to their own controls,
				// leave no gaps in sprAuditSec.
				j = 0;
				for (i = 0; i <= rs.Rows.Count - 1; ++i)
				{
					// A 92E record checks chk92E, forces the due-date selector to index 2 and
					// fills the 92E date only when it parses as a date; every other section goes
					// to the grid.
					if (Strings.StrComp(rs.Rows[i]["AuditSection"].ToString(), "92E", 0) == 0)
					{
						chk92E.Checked = true;
                        cboITRDueDate.SelectedIndex = 2;
                        if (Information.IsDate(rs.Rows[i]["AuditDate"]))
						{
							msk92E.Text = rs.Rows[i]["AuditDate"].ToString();
						}
						txt92EAckno.Text = rs.Rows[i]["OtherAuditAckNo"].ToString();
					}
					else
					{
						if (j >= (sprAuditSec_Sheet1.RowCount - 1))
						{
							sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1;
						}
						// Grid columns are filled out of order: 0 section, 2 audit date, 1 audit
						// flag, 4 acknowledgement number; column 3 is not written here.
						sprAuditSec_Sheet1.Cells[j, 0].Text = rs.Rows[i]["AuditSection"].ToString();
						sprAuditSec_Sheet1.Cells[j, 2].Text = rs.Rows[i]["AuditDate"].ToString();
						sprAuditSec_Sheet1.Cells[j, 1].Text = rs.Rows[i]["AuditFlag"].ToString();
						sprAuditSec_Sheet1.Cells[j, 4].Text = rs.Rows[i]["OtherAuditAckNo"].ToString();
						j = j + 1;
					}
				}
			}
			else
			{
				cboAuditSec.Text = "No";
			}
			ElveTra.TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " and AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = new DataTable();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				if (i >= (sprAuditReport_Sheet1.RowCount - 1))
				{
					sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1;
				}
				sprAuditReport_Sheet1.Cells[i, 0].Text = rs.Rows[i]["AuditAct"].ToString();
				// When the act cell reads back empty after being given the stored text, the cell's
				// value is set to 19 and the raw AuditAct text is copied into column 4.
				if (Strings.StrComp(sprAuditReport_Sheet1.Cells[i, 0].Text, "", 0) == 0)
				{
					sprAuditReport_Sheet1.Cells[i, 0].Value = 19;
					sprAuditReport_Sheet1.Cells[i, 4].Text = rs.Rows[i]["AuditAct"].ToString();
				}
				sprAuditReport_Sheet1.Cells[i, 1].Text = rs.Rows[i]["AuditSection"].ToString();
				sprAuditReport_Sheet1.Cells[i, 2].Text = rs.Rows[i]["AuditFlag"].ToString();
				sprAuditReport_Sheet1.Cells[i, 3].Text = rs.Rows[i]["AuditDate"].ToString();
			}
			rs = new DataTable();
			ElveTra.TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " And AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				// These three stock grids grow only when i reaches RowCount (i > RowCount - 1), so
				// unlike the grids above no blank row is kept after the data.
				if (i > (sprGoodsTraded_Sheet1.RowCount - 1))
				{
					sprGoodsTraded_Sheet1.RowCount = sprGoodsTraded_Sheet1.RowCount + 1;
				}
				FileName = "";
				// Only the segment after the first hyphen becomes the unit: "10-KG" gives "KG",
				// "A-B-C" gives "B", and a value with no hyphen leaves the unit cell blank.
				if (rs.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					FileName = rs.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprGoodsTraded_Sheet1.Cells[i, 0].Text = rs.Rows[i]["ItemName"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 1].Text = FileName;
				sprGoodsTraded_Sheet1.Cells[i, 2].Text = rs.Rows[i]["OpeningStock"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 3].Text = rs.Rows[i]["PurchasePreviousYr"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 4].Text = rs.Rows[i]["SalesPreviousYr"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 5].Text = rs.Rows[i]["ClosingStock"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 6].Text = rs.Rows[i]["ShortageOrExcess"].ToString();
			}
			ElveTra.TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " And AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs.Clear();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				if (i > (sprRawmaterial_Sheet1.RowCount - 1))
				{
					sprRawmaterial_Sheet1.RowCount = sprRawmaterial_Sheet1.RowCount + 1;
				}
				FileName = "";
				if (rs.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					FileName = rs.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprRawmaterial_Sheet1.Cells[i, 0].Text = rs.Rows[i]["ItemName"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 1].Text = FileName;
				sprRawmaterial_Sheet1.Cells[i, 2].Text = rs.Rows[i]["OpeningStock"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 3].Text = rs.Rows[i]["PurchasePreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 4].Text = rs.Rows[i]["ConsumptionPreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 5].Text = rs.Rows[i]["SalesPreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 6].Text = rs.Rows[i]["ClosingStock"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 7].Text = rs.Rows[i]["FinishedProdYield"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 8].Text = rs.Rows[i]["PercentYield"].ToString();
				// A positive percent yield is divided by 100 for display: a stored 85 becomes
				// "0.85"; zero and negative values stay as stored.
				if (Conversion.Val(sprRawmaterial_Sheet1.Cells[i, 8].Value) > 0)
				{
					sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(Conversion.Val(sprRawmaterial_Sheet1.Cells[i, 8].Value) / 100);
				}
				sprRawmaterial_Sheet1.Cells[i, 9].Text = rs.Rows[i]["ShortageOrExcess"].ToString();
			}
			ElveTra.TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo + " And AY='" + (ElveTra.TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs.Clear();
			rs = Connect.GetTable(ElveTra.TPITRMod1.strsql);
			for (i = 0; i <= rs.Rows.Count - 1; ++i)
			{
				if (i > (sprFinishedProduct_Sheet1.RowCount - 1))
				{
					sprFinishedProduct_Sheet1.RowCount = sprFinishedProduct_Sheet1.RowCount + 1;
				}
				FileName = "";
				if (rs.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					FileName = rs.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprFinishedProduct_Sheet1.Cells[i, 0].Text = rs.Rows[i]["ItemName"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 1].Text = FileName;
				sprFinishedProduct_Sheet1.Cells[i, 2].Text = rs.Rows[i]["OpeningStock"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 3].Text = rs.Rows[i]["PurchasePreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 4].Text = rs.Rows[i]["QuanMfgPreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 5].Text = rs.Rows[i]["SalesPreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 6].Text = rs.Rows[i]["ClosingStock"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 7].Text = rs.Rows[i]["ShortageOrExcess"].ToString();
			}
			// The last table fetched is disposed once all grids are filled.
			rs.Dispose();
		}

		private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Choosing "Yes" sets the shared 44AB flag, but choosing "No" does not clear it, so it
			// stays "Yes" once set during the session.
			if (Strings.StrComp(cboSec44ABabYesNo.Text, "Yes", 0) == 0)
			{
				ElveTra.TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}

		private void sprOS89A_Change(object sender, ChangeEventArgs e)
		{
			// The total is reset to 0 before summing, so each change rebuilds it from the grid
			// instead of adding to an old value.
			txtOSNotified89A.Text = Conversions.ToString(0);
			// Rows 0 through NonEmptyRowCount - 1 are summed; an empty grid gives j = -1, the loop
			// never runs and the total stays 0.
			Int16 j = Conversions.ToShort(Operators.SubtractObject(sprOS89A_Sheet1.NonEmptyRowCount, 1));
			Int16 i = Conversions.ToShort(0);
			while (i <= j)
			{
				// Column 1 of each row is added through Val, so rows of 100 and 250 give "350",
				// while an empty or text cell adds 0.
				txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(sprOS89A_Sheet1.Cells[(int)i, 1].Value));
				i = Conversions.ToShort(unchecked(i + 1));
			}
        }

        private void sprOSOther_Change(object sender, ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString(0);
            Int16 j = Conversions.ToShort(Operators.SubtractObject(sprOSOther_Sheet1.NonEmptyRowCount, 1));
            Int16 i = Conversions.ToShort(0);
            while (i <= j)
            {
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[(int)i, 1].Value));
                i = Conversions.ToShort(unchecked(i + 1));
            }
            // The total combines the grid's column-1 sum with six text-box values; the 89A figure
            // is read from txtOSNotified89A, so it reflects whatever sprOS89A_Change last wrote
            // there, since that handler does not call this one.
            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtFamilyPension.Text)
                            + Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(txtOSOthNotified89A.Text) + Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text)
                            + Conversion.Val(txtBussTrust56xii.Text) + Conversion.Val(txtLifeIsur56xiii.Text));
        }

        private void txtFamilyPension_TextChanged(object sender, EventArgs e)
        {
            // A family-pension edit reruns the full other-sources sum, because the pension amount
            // is one of its terms.
            sprOSOther_Change(null, null);
        }

        private void sprOSSI_Change(object sender, ChangeEventArgs e)
        {
            // Income taxed at special rates is rebuilt from column 1 of sprOSSI, using the same
            // reset-and-sum loop as the 89A grid.
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            Int16 j = Conversions.ToShort(Operators.SubtractObject(sprOSSI_Sheet1.NonEmptyRowCount, 1));
            Int16 i = Conversions.ToShort(0);
            while (i <= j)
            {
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[(int)i, 1].Value));
                i = Conversions.ToShort(unchecked(i + 1));
            }
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross other-source income adds dividends, interest, rent, the txtTot562x total and
            // txtOSOthers; in the code shown, only a change to the dividends box runs it.
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text)
                        + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text)
                        + Conversion.Val(txtOSOthers.Text));
        }
        
        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Sections 57, DTAA and the 89A relief are subtracted while 58 and 59 are added: gross
            // 1000, 57 = 100, 58 = 20, 59 = 0, DTAA = 50, relief 0 gives 870.
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - (double)Conversion.Val(txtTotalSec57.Text) + (double)Conversion.Val(txtOSDed58.Text) + (double)Conversion.Val(txtOSDed59.Text) - (double)Conversion.Val(txtDTAA.Text) - (double)Conversion.Val(txtIncreliefus89AOS.Text));
        }
        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            // The 115BBE total is the plain sum of the six boxes for sections 68, 69, 69A, 69B,
            // 69C and 69D.
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }
        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            // The special-rate total adds the 115BBE total, the DTAA amount and five other boxes;
            // DTAA is added here while it is subtracted in txtOtherGrossIncome_TextChanged.
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text)
                            + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOSPFIncome.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text)
                            + Conversion.Val(txtDTAA.Text) + Conversion.Val(txtWinningonlinegame.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            // A negative race-horse balance is shown as 0, so a balance of -300 gives 0 and a
            // balance of 500 gives 500.
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // Only a positive race-horse balance is added to the other income: with other income
            // 1000 and balance 500 the result is 1500, while a balance of -300 or 0 leaves it at
            // 1000.
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
        }
    }
}

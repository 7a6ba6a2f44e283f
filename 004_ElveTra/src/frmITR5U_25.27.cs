/*
 * Loads the saved audit and other-information details for the current assessee and assessment year
 * into this form's combo boxes, text boxes and spreadsheet sheets. FillAuditor_OI_Details runs
 * five queries in a fixed order through Connect.GetTable: auditor names from master, then
 * BussOtherInfo, OtherAuditDetail, OtherAuditReportDetail and ITRGenInfo. Each query is built into
 * the shared TPITRMod1.strsql, and the class fields dt1 and intM are reused as the table and loop
 * counter. The order matters for cboITRDueDate: a later step can overwrite the due date an earlier
 * one chose, so any OtherAuditDetail row wins over the BussOtherInfo choice.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;
public partial class frmITR5U_25 : System.Windows.Forms.Form
{
	private void FillAuditor_OI_Details()
	{
		// Clearing first keeps repeated calls from stacking duplicate auditor names in the list.
		txtAuditorName.Items.Clear();
		TPITRMod1.strsql = Conversions.ToString("SELECT col17 FROM master WHERE Description = 'Auditor'");
		dt1 = new System.Data.DataTable();
		dt1 = Connect.GetTable(TPITRMod1.strsql);
		System.Data.DataTable dataTable;
		short lastIndex;
		if (dt1.Rows.Count > 0)
		{
			// The checked cast to short throws OverflowException if more than 32768 rows come
			// back; an empty table skips the loop through the Count check above.
			lastIndex = checked((short)unchecked(dt1.Rows.Count - 1));
			intM = 0;
			while (intM <= lastIndex)
			{
				Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dt1.Rows[intM]["col17"].ToString())));
				intM = checked((short)unchecked(intM + 1));
			}
		}
		// The assessee number goes in unquoted as a number, while apostrophes in the year are
		// doubled so the SQL string literal stays closed.
		TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
		dataTable = Connect.GetTable(TPITRMod1.strsql);
		if (dataTable.Rows.Count > 0)
		{
			// Flag columns are matched, case-sensitively, against the text of true ("True"); a
			// DBNull value reads as an empty string and so falls to the No branch.
			if (Operators.CompareString(dataTable.Rows[0]["LiableSec44AA"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				cboSec44AAYesNo.Text = "Yes";
			}
			else
			{
				cboSec44AAYesNo.Text = "No";
			}
			if (Operators.CompareString(dataTable.Rows[0]["LiableSec44AB"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				cboSec44ABabYesNo.Text = "Yes";
				TPITRMod1.strTaxAudit44AB = "Yes";
				// Liability under 44AB picks due-date entry 1; when not liable, the due date is
				// left as it was.
				cboITRDueDate.SelectedIndex = 1;
				cboITRDueDate.Text = "31/10/2025";
			}
			else
			{
				cboSec44ABabYesNo.Text = "No";
			}
			// There is no else branch, so cboAccountant keeps its earlier text when the flag is
			// not true.
			if (Operators.CompareString(dataTable.Rows[0]["IsAccAuditByAccountant"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				cboAccountant.Text = "Yes";
			}
			mskFurnishingDate.Text = dataTable.Rows[0]["AuditFurnishDate"].ToString();
			// The saved name is also added to the list, so it appears as a choice even when master
			// does not hold it.
			if (!Information.IsDBNull(dataTable.Rows[0]["AuditorName"]))
			{
				Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dataTable.Rows[0]["AuditorName"])));
				txtAuditorName.Text = dataTable.Rows[0]["AuditorName"].ToString();
			}
			txtAuditorMembershipNo.Text = dataTable.Rows[0]["AuditorMemNo"].ToString();
			mskDateofAuditReport1.Text = dataTable.Rows[0]["AuditDate"].ToString();
			txtAuditorNameProprietorshipFirm.Text = dataTable.Rows[0]["AuditorFirmName"].ToString();
			mskAuditorPAN.Text = dataTable.Rows[0]["AuditorPAN"].ToString();
			txtAuditFirmRegNo.Text = dataTable.Rows[0]["FirmRegNo"].ToString();
			// The Aadhaar value passes through TPITRMod1.TrimSpaces before display.
			txtAudFrmAadhaar.Text = TPITRMod1.TrimSpaces(dataTable.Rows[0]["AudFrmAadhaar"].ToString());
			// These six check boxes are set both ways, so each one reflects the stored flag
			// exactly.
			if (Operators.CompareString(dataTable.Rows[0]["TurnOver44AB"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44ABsales.Checked = true;
			}
			else
			{
				chk44ABsales.Checked = false;
			}
			if (Operators.CompareString(dataTable.Rows[0]["Sec44AD"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44AD.Checked = true;
			}
			else
			{
				chk44AD.Checked = false;
			}
			if (Operators.CompareString(dataTable.Rows[0]["Sec44ADA"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44ADA.Checked = true;
			}
			else
			{
				chk44ADA.Checked = false;
			}
			if (Operators.CompareString(dataTable.Rows[0]["Sec44AE"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44AE.Checked = true;
			}
			else
			{
				chk44AE.Checked = false;
			}
			if (Operators.CompareString(dataTable.Rows[0]["Sec44BB"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44BB.Checked = true;
			}
			else
			{
				chk44BB.Checked = false;
			}
			if (Operators.CompareString(dataTable.Rows[0]["OtherOption"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				chk44ABOther.Checked = true;
			}
			else
			{
				chk44ABOther.Checked = false;
			}
			txtAuditReportAckNo.Text = dataTable.Rows[0]["AuditAckNo"].ToString();
			txtAuditReportUDIN.Text = dataTable.Rows[0]["UDINNo"].ToString();
			// Values sit in column 4 of sprOI_Sheet1 at fixed row positions; the Yes rows below
			// are only written when their flag is true.
			sprOI_Sheet1.Cells[0, 4].Text = dataTable.Rows[0]["MethodOfAccounting"].ToString();
			if (Operators.CompareString(dataTable.Rows[0]["ChangeInMethodOfAccounting"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				sprOI_Sheet1.Cells[1, 4].Text = "Yes";
			}
			sprOI_Sheet1.Cells[5, 4].Text = dataTable.Rows[0]["RawMaterial"].ToString();
			sprOI_Sheet1.Cells[6, 4].Text = dataTable.Rows[0]["FinishedGoods"].ToString();
			if (Operators.CompareString(dataTable.Rows[0]["ChangeInStockValuation"].ToString(), Conversions.ToString(true), TextCompare: false) == 0)
			{
				sprOI_Sheet1.Cells[7, 4].Text = "Yes";
			}
			sprOI_Sheet1.Cells[11, 4].Text = dataTable.Rows[0]["AmtSec28"].ToString();
			sprOI_Sheet1.Cells[12, 4].Text = dataTable.Rows[0]["Credits"].ToString();
			sprOI_Sheet1.Cells[13, 4].Text = dataTable.Rows[0]["EscalationClaims"].ToString();
			sprOI_Sheet1.Cells[14, 4].Text = dataTable.Rows[0]["OtherItem"].ToString();
			sprOI_Sheet1.Cells[15, 4].Text = dataTable.Rows[0]["CapitalReceipt"].ToString();
			// Tax amounts fill rows 96 to 103, and prior-period income goes to row 110.
			sprOI_Sheet1.Cells[96, 4].Text = dataTable.Rows[0]["ExciseDuty"].ToString();
			sprOI_Sheet1.Cells[97, 4].Text = dataTable.Rows[0]["ServiceTax"].ToString();
			sprOI_Sheet1.Cells[98, 4].Text = dataTable.Rows[0]["VAT"].ToString();
			sprOI_Sheet1.Cells[99, 4].Text = dataTable.Rows[0]["CGST"].ToString();
			sprOI_Sheet1.Cells[100, 4].Text = dataTable.Rows[0]["SGST"].ToString();
			sprOI_Sheet1.Cells[101, 4].Text = dataTable.Rows[0]["IGST"].ToString();
			sprOI_Sheet1.Cells[102, 4].Text = dataTable.Rows[0]["UTGST"].ToString();
			sprOI_Sheet1.Cells[103, 4].Text = dataTable.Rows[0]["OtherTax"].ToString();
			sprOI_Sheet1.Cells[110, 4].Text = dataTable.Rows[0]["IncomePriorPeriod"].ToString();
		}
		else
		{
			// With no saved row, both liability combos show No and the due date falls back to
			// entry 0.
			cboSec44AAYesNo.Text = "No";
			cboSec44ABabYesNo.Text = "No";
			cboITRDueDate.SelectedIndex = 0;
			cboITRDueDate.Text = "31/07/2025";
		}
		// The first table is disposed before the variable is pointed at the next query's result.
		dataTable.Dispose();
		TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
		dataTable = new System.Data.DataTable();
		dataTable = Connect.GetTable(TPITRMod1.strsql);
		int rowIndex;
		if (dataTable.Rows.Count > 0)
		{
			int lastAuditRow = checked(dataTable.Rows.Count - 1);
			for (rowIndex = 0; rowIndex <= lastAuditRow; rowIndex = checked(rowIndex + 1))
			{
				// The sheet grows by one row only when the record index passes its last row, so it
				// always has room for every record.
				if (rowIndex > checked(sprAuditSec_Sheet1.RowCount - 1))
				{
					sprAuditSec_Sheet1.RowCount = checked(sprAuditSec_Sheet1.RowCount + 1);
				}
				// Any row here sets the 92E combo to Yes and due-date entry 2, overriding the
				// choice made above; txt92EAckNo ends up holding the last row's acknowledgement
				// number.
				cbo92E.Text = "Yes";
				txt92EAckNo.Text = dataTable.Rows[rowIndex]["OtherAuditAckNo"].ToString();
				cboITRDueDate.SelectedIndex = 2;
				cboITRDueDate.Text = "30/11/2025";
				sprAuditSec_Sheet1.Cells[rowIndex, 0].Text = dataTable.Rows[rowIndex]["AuditSection"].ToString();
				sprAuditSec_Sheet1.Cells[rowIndex, 2].Text = dataTable.Rows[rowIndex]["AuditDate"].ToString();
				sprAuditSec_Sheet1.Cells[rowIndex, 1].Text = dataTable.Rows[rowIndex]["AuditFlag"].ToString();
				sprAuditSec_Sheet1.Cells[rowIndex, 3].Text = dataTable.Rows[rowIndex]["OtherAuditAckNo"].ToString();
			}
		}
		else
		{
			// Without other-audit rows the due date set earlier stays in place.
			cbo92E.Text = "No";
		}
		TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
		dt1 = new System.Data.DataTable();
		dt1 = Connect.GetTable(TPITRMod1.strsql);
		if (dt1.Rows.Count > 0)
		{
			int sheetRow = 0;
			lastIndex = checked((short)unchecked(dt1.Rows.Count - 1));
			intM = 0;
			while (intM <= lastIndex)
			{
				// This test uses >= RowCount - 1, so one empty row is always kept after the last
				// filled one. For example, with RowCount 1 and sheetRow 0 the sheet grows to 2
				// before row 0 is written.
				if (sheetRow >= checked(sprAuditReport_Sheet1.RowCount - 1))
				{
					sprAuditReport_Sheet1.RowCount = checked(sprAuditReport_Sheet1.RowCount + 1);
				}
				sprAuditReport_Sheet1.Cells[sheetRow, 0].Text = dt1.Rows[intM]["AuditAct"].ToString();
				// If column 0 reads back empty after the assignment, its Value is set to 19 and
				// the stored act text is written to column 3.
				if (Operators.CompareString(sprAuditReport_Sheet1.Cells[sheetRow, 0].Text, "", TextCompare: false) == 0)
				{
					sprAuditReport_Sheet1.Cells[sheetRow, 0].Value = 19;
					sprAuditReport_Sheet1.Cells[sheetRow, 3].Text = dt1.Rows[intM]["AuditAct"].ToString();
				}
				sprAuditReport_Sheet1.Cells[sheetRow, 1].Text = dt1.Rows[intM]["AuditSection"].ToString();
				sprAuditReport_Sheet1.Cells[sheetRow, 2].Text = dt1.Rows[intM]["AuditDate"].ToString();
				sprAuditReport_Sheet1.Cells[sheetRow, 3].Text = dt1.Rows[intM]["AuditFlag"].ToString();
				sprAuditReport_Sheet1.Cells[sheetRow, 4].Text = dt1.Rows[intM]["OtherDescription"].ToString();
				// sheetRow and intM advance together, one sheet row per record.
				sheetRow = checked(sheetRow + 1);
				intM = checked((short)unchecked(intM + 1));
			}
		}
		// ITRGenInfo stores name/value pairs in DescDtls and DescValue, one row per setting.
		TPITRMod1.strsql = "select * from ITRGenInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "'";
		dataTable = new System.Data.DataTable();
		dataTable = Connect.GetTable(TPITRMod1.strsql);
		// An empty table gives -1 here, so the loop does not run and the controls keep their
		// current values.
		int lastGenInfoRow = checked(dataTable.Rows.Count - 1);
		for (rowIndex = 0; rowIndex <= lastGenInfoRow; rowIndex = checked(rowIndex + 1))
		{
			string text = dataTable.Rows[rowIndex]["DescDtls"].ToString();
			// Each known name routes its value to one control; unknown names are ignored, and a
			// repeated name ends with its last row's value.
			switch (text)
			{
				case "ForeignExchangeFlag":
					cboForeignExchangeFlag.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "NRIPE":
					cboNRIPE.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "StartUpDPIITFlag":
					cboStartUpDPIITFlag.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "Sec115UB":
					cboSec115UB.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "BusinessTrustFlag":
					cboBusinessTrustFlag.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "RecgnNumAllottedByDPIIT":
					txtRecgnNumAllottedByDPIIT.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "InterMinisterialCertFlag":
					cboInterMinisterialCertFlag.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "CertificationNumber":
					txtCertificationNumber.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustShareFlg":
					// The trust flags fill column 1 of sprSec160_Sheet1 at rows 0 to 2 and 4 to 7;
					// row 3 is not written by this switch.
					sprSec160_Sheet1.Cells[0, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustBusIncFlg":
					sprSec160_Sheet1.Cells[1, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustWillFlg":
					sprSec160_Sheet1.Cells[2, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustBasicFlg":
					sprSec160_Sheet1.Cells[4, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustReceivableFlg":
					sprSec160_Sheet1.Cells[5, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustRelativesFlg":
					sprSec160_Sheet1.Cells[6, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "PvtDiscTrustBusProfFlg":
					sprSec160_Sheet1.Cells[7, 1].Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				// The MSME answer and its registration number come from separate rows, so either
				// one can be present without the other.
				case "RecognizedasMSME":
					cboWhetherMSME.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
				case "MSMERegistrationNo":
					txtMSMERegNo.Text = dataTable.Rows[rowIndex]["DescValue"].ToString();
					break;
			}
		}
		// The ITRGenInfo table is disposed once every row has been routed to its control.
		dataTable.Dispose();
	}
}

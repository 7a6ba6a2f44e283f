using System;
using System.ComponentModel;
using System.Data;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		private void FillDeduction80E_80EE_80EEA_80EEB_Details()
		{
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80E'";
			var tbl_80E_80EE_80EEA_80EEB = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_80E_80EE_80EEA_80EEB.Rows.Count - 1; i++)
			{
				if (i >= sprInt80E_Sheet1.RowCount - 1)
				{
					sprInt80E_Sheet1.RowCount++;
				}
				sprInt80E_Sheet1.Cells[i, 0].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTakenFrom"].ToString();
				sprInt80E_Sheet1.Cells[i, 1].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["BankName"].ToString();
				sprInt80E_Sheet1.Cells[i, 2].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanACNo"].ToString();
				sprInt80E_Sheet1.Cells[i, 3].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanSanctionDate"].ToString();
				sprInt80E_Sheet1.Cells[i, 4].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTotAmt"].ToString();
				sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanOutSandingAmt"].ToString());
				sprInt80E_Sheet1.Cells[i, 6].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanIntAmt"].ToString();
			}
			sprInt80E_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EE'";
			tbl_80E_80EE_80EEA_80EEB = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_80E_80EE_80EEA_80EEB.Rows.Count - 1; i++)
			{
				if (i >= sprInt80EE_Sheet1.RowCount - 1)
				{
					sprInt80EE_Sheet1.RowCount++;
				}
				sprInt80EE_Sheet1.Cells[i, 0].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTakenFrom"].ToString();
				sprInt80EE_Sheet1.Cells[i, 1].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["BankName"].ToString();
				sprInt80EE_Sheet1.Cells[i, 2].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanACNo"].ToString());
				sprInt80EE_Sheet1.Cells[i, 3].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanSanctionDate"].ToString();
				sprInt80EE_Sheet1.Cells[i, 4].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTotAmt"].ToString();
				sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanOutSandingAmt"].ToString());
				sprInt80EE_Sheet1.Cells[i, 6].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanIntAmt"].ToString();
			}
			sprInt80EE_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEA'";
			tbl_80E_80EE_80EEA_80EEB = Connect.GetTable(TPITRMod1.strsql);
			txt80EEAStampValue.Text = "";
			for (int i = 0; i <= tbl_80E_80EE_80EEA_80EEB.Rows.Count - 1; i++)
			{
				if (i >= sprInt80EEA_Sheet1.RowCount - 1)
				{
					sprInt80EEA_Sheet1.RowCount++;
				}
				txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["PropertyStampValue"].ToString()));
				sprInt80EEA_Sheet1.Cells[i, 0].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTakenFrom"].ToString();
				sprInt80EEA_Sheet1.Cells[i, 1].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["BankName"].ToString();
				sprInt80EEA_Sheet1.Cells[i, 2].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanACNo"].ToString());
				sprInt80EEA_Sheet1.Cells[i, 3].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanSanctionDate"].ToString();
				sprInt80EEA_Sheet1.Cells[i, 4].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTotAmt"].ToString();
				sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanOutSandingAmt"].ToString());
				sprInt80EEA_Sheet1.Cells[i, 6].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanIntAmt"].ToString();
			}
			sprInt80EEA_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEB'";
			tbl_80E_80EE_80EEA_80EEB = Connect.GetTable(TPITRMod1.strsql);
			for (short i = 0; i <= tbl_80E_80EE_80EEA_80EEB.Rows.Count - 1; i++)
			{
				if (i >= sprInt80EEB_Sheet1.RowCount - 1)
				{
					sprInt80EEB_Sheet1.RowCount++;
				}
				sprInt80EEB_Sheet1.Cells[i, 0].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTakenFrom"].ToString();
				sprInt80EEB_Sheet1.Cells[i, 1].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["BankName"].ToString();
				sprInt80EEB_Sheet1.Cells[i, 2].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanACNo"].ToString());
				sprInt80EEB_Sheet1.Cells[i, 3].Text = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanSanctionDate"].ToString();
				sprInt80EEB_Sheet1.Cells[i, 4].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanTotAmt"].ToString();
				sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanOutSandingAmt"].ToString());
				sprInt80EEB_Sheet1.Cells[i, 6].Value = tbl_80E_80EE_80EEA_80EEB.Rows[i]["LoanIntAmt"].ToString();
				sprInt80EEB_Sheet1.Cells[i, 7].Value = Conversion.Val(tbl_80E_80EE_80EEA_80EEB.Rows[i]["VehicleRegNo"].ToString());
			}
			sprInt80EEB_Change(null, null);
		}

		public void FillDeduction80GGC_80DD_80U()
		{
			DataTable tbl_80GGC_80DD_80U = new DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			tbl_80GGC_80DD_80U = new DataTable();
			tbl_80GGC_80DD_80U = Connect.GetTable(TPITRMod1.strsql);
			for (this.i = 0; i <= tbl_80GGC_80DD_80U.Rows.Count - 1; i++)
			{
				if (i >= spr80GGC_Sheet1.RowCount - 1)
				{
					spr80GGC_Sheet1.RowCount += 1;
				}
				spr80GGC_Sheet1.Cells[i, 0].Text = tbl_80GGC_80DD_80U.Rows[i]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[i, 1].Text = tbl_80GGC_80DD_80U.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = tbl_80GGC_80DD_80U.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = tbl_80GGC_80DD_80U.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = tbl_80GGC_80DD_80U.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = tbl_80GGC_80DD_80U.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = tbl_80GGC_80DD_80U.Rows[i]["IFSCCode"].ToString();
			}
			spr80GGC_Change(null, null);
			TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			tbl_80GGC_80DD_80U = new DataTable();
			tbl_80GGC_80DD_80U = Connect.GetTable(TPITRMod1.strsql);
			for (this.i = 0; i <= tbl_80GGC_80DD_80U.Rows.Count - 1; i++)
			{
				if (i >= spr80DD_Sheet1.RowCount - 1)
				{
					spr80DD_Sheet1.RowCount += 1;
				}
				spr80DD_Sheet1.Cells[i, 0].Text = tbl_80GGC_80DD_80U.Rows[i]["DisableNature"].ToString();
				spr80DD_Sheet1.Cells[i, 1].Text = tbl_80GGC_80DD_80U.Rows[i]["DeductionAmount"].ToString();
				spr80DD_Sheet1.Cells[i, 2].Text = tbl_80GGC_80DD_80U.Rows[i]["DependType"].ToString();
				spr80DD_Sheet1.Cells[i, 3].Text = tbl_80GGC_80DD_80U.Rows[i]["DependPAN"].ToString();
				spr80DD_Sheet1.Cells[i, 4].Text = tbl_80GGC_80DD_80U.Rows[i]["DependAadhaar"].ToString();
				if (Information.IsDate(tbl_80GGC_80DD_80U.Rows[i]["FrmFilingDate"].ToString()))
				{
					spr80DD_Sheet1.Cells[i, 5].Text = tbl_80GGC_80DD_80U.Rows[i]["FrmFilingDate"].ToString();
				}
				spr80DD_Sheet1.Cells[i, 6].Text = tbl_80GGC_80DD_80U.Rows[i]["frmAckNo"].ToString();
				spr80DD_Sheet1.Cells[i, 7].Text = tbl_80GGC_80DD_80U.Rows[i]["UDIDNo"].ToString();
				spr80DD_Sheet1.Cells[i, 8].Text = tbl_80GGC_80DD_80U.Rows[i]["TypeOfDisability"].ToString();
			}
			TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			tbl_80GGC_80DD_80U = new DataTable();
			tbl_80GGC_80DD_80U = Connect.GetTable(TPITRMod1.strsql);
			string FrmFilingDate = "";
			for (this.i = 0; i <= tbl_80GGC_80DD_80U.Rows.Count - 1; i++)
			{
				if (i >= spr80U_Sheet1.RowCount - 1)
				{
					spr80U_Sheet1.RowCount += 1;
				}
				FrmFilingDate = "";
				spr80U_Sheet1.Cells[i, 0].Text = tbl_80GGC_80DD_80U.Rows[i]["DisableNature"].ToString();
				spr80U_Sheet1.Cells[i, 1].Text = tbl_80GGC_80DD_80U.Rows[i]["DeductionAmount"].ToString();
				if (Information.IsDate(tbl_80GGC_80DD_80U.Rows[i]["FrmFilingDate"].ToString()))
				{
					FrmFilingDate = tbl_80GGC_80DD_80U.Rows[i]["FrmFilingDate"].ToString();
				}
				spr80U_Sheet1.Cells[i, 2].Text = FrmFilingDate;
				spr80U_Sheet1.Cells[i, 3].Text = tbl_80GGC_80DD_80U.Rows[i]["frmAckNo"].ToString();
				spr80U_Sheet1.Cells[i, 4].Text = tbl_80GGC_80DD_80U.Rows[i]["UDIDNo"].ToString();
				spr80U_Sheet1.Cells[i, 5].Text = tbl_80GGC_80DD_80U.Rows[i]["TypeOfDisability"].ToString();
			}
		}

		private void FillAuditorDetails_OI_QD()
		{
			txtAuditorName.Items.Clear();
			TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
			var tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
			{
				Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(tbl_AuditorDtls.Rows[i][0].ToString())));
			}
			TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls = new DataTable();
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			if (tbl_AuditorDtls.Rows.Count > 0)
			{
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
				{
					cboSec44AAYesNo.Text = "Yes";
				}
				else
				{
					cboSec44AAYesNo.Text = "No";
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
				{
					cboSec44ABabYesNo.Text = "Yes";
					TPITRMod1.strTaxAudit44AB = "Yes";
					cboITRDueDate.SelectedIndex = 1;
				}
				else
				{
					cboSec44ABabYesNo.Text = "No";
					cboITRDueDate.SelectedIndex = 0;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
				{
					cboAccountant.Text = "Yes";
				}
				mskFurnishingDate.Text = tbl_AuditorDtls.Rows[0]["AuditFurnishDate"].ToString();
				if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(tbl_AuditorDtls.Rows[0]["AuditorName"])))
				{
					Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(tbl_AuditorDtls.Rows[0]["AuditorName"].ToString())));
					txtAuditorName.Text = tbl_AuditorDtls.Rows[0]["AuditorName"].ToString();
				}
				txtAuditorMembershipNo.Text = tbl_AuditorDtls.Rows[0]["AuditorMemNo"].ToString();
				mskDateofAuditReport1.Text = tbl_AuditorDtls.Rows[0]["AuditDate"].ToString();
				txtAuditorNameProprietorshipFirm.Text = tbl_AuditorDtls.Rows[0]["AuditorFirmName"].ToString();
				mskAudFrmPAN.Text = tbl_AuditorDtls.Rows[0]["AuditorPAN"].ToString();
				txtAuditFirmRegNo.Text = tbl_AuditorDtls.Rows[0]["FirmRegNo"].ToString();
				txtAudFrmAadhaar.Text = tbl_AuditorDtls.Rows[0]["AudFrmAadhaar"].ToString();
				txtAuditReportAckNo.Text = tbl_AuditorDtls.Rows[0]["AuditAckNo"].ToString();
				txtAuditReportUDIN.Text = tbl_AuditorDtls.Rows[0]["UDINNo"].ToString();
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
				{
					chk44ABsales.Checked = true;
				}
				else
				{
					chk44ABsales.Checked = false;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
				{
					chk44AD.Checked = true;
				}
				else
				{
					chk44AD.Checked = false;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
				{
					chk44ADA.Checked = true;
				}
				else
				{
					chk44ADA.Checked = false;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
				{
					chk44AE.Checked = true;
				}
				else
				{
					chk44AE.Checked = false;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
				{
					chk44BB.Checked = true;
				}
				else
				{
					chk44BB.Checked = false;
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
				{
					chk44ABOther.Checked = true;
				}
				else
				{
					chk44ABOther.Checked = false;
				}
				sprOI_Sheet1.Cells[0, 4].Text = tbl_AuditorDtls.Rows[0]["MethodOfAccounting"].ToString();
				if (Operators.CompareString(sprOI_Sheet1.Cells[0, 4].Text, "", false) == 0)
				{
					sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
				}
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
				{
					sprOI_Sheet1.Cells[1, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[5, 4].Text = tbl_AuditorDtls.Rows[0]["RawMaterial"].ToString();
				sprOI_Sheet1.Cells[6, 4].Text = tbl_AuditorDtls.Rows[0]["FinishedGoods"].ToString();
				if (Operators.CompareString(tbl_AuditorDtls.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
				{
					sprOI_Sheet1.Cells[7, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[7, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[8, 4].Text = tbl_AuditorDtls.Rows[0]["EffectOnPLFromValuation"].ToString();
				sprOI_Sheet1.Cells[11, 4].Text = tbl_AuditorDtls.Rows[0]["AmtSec28"].ToString();
				sprOI_Sheet1.Cells[12, 4].Text = tbl_AuditorDtls.Rows[0]["Credits"].ToString();
				sprOI_Sheet1.Cells[13, 4].Text = tbl_AuditorDtls.Rows[0]["EscalationClaims"].ToString();
				sprOI_Sheet1.Cells[14, 4].Text = tbl_AuditorDtls.Rows[0]["OtherItem"].ToString();
				sprOI_Sheet1.Cells[15, 4].Text = tbl_AuditorDtls.Rows[0]["CapitalReceipt"].ToString();
				sprOI_Sheet1.Cells[90, 4].Text = tbl_AuditorDtls.Rows[0]["ExciseDuty"].ToString();
				sprOI_Sheet1.Cells[91, 4].Text = tbl_AuditorDtls.Rows[0]["ServiceTax"].ToString();
				sprOI_Sheet1.Cells[92, 4].Text = tbl_AuditorDtls.Rows[0]["VAT"].ToString();
				sprOI_Sheet1.Cells[93, 4].Text = tbl_AuditorDtls.Rows[0]["CGST"].ToString();
				sprOI_Sheet1.Cells[94, 4].Text = tbl_AuditorDtls.Rows[0]["SGST"].ToString();
				sprOI_Sheet1.Cells[95, 4].Text = tbl_AuditorDtls.Rows[0]["IGST"].ToString();
				sprOI_Sheet1.Cells[96, 4].Text = tbl_AuditorDtls.Rows[0]["UTGST"].ToString();
				sprOI_Sheet1.Cells[97, 4].Text = tbl_AuditorDtls.Rows[0]["OtherTax"].ToString();
				if (Conversion.Val(sprOI_Sheet1.Cells[103, 4].Text) == 0d)
				{
					sprOI_Sheet1.Cells[103, 4].Text = tbl_AuditorDtls.Rows[0]["IncomePriorPeriod"].ToString();
				}
			}
			else
			{
				cboSec44AAYesNo.Text = "No";
				cboSec44ABabYesNo.Text = "No";
				sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
				sprOI_Sheet1.Cells[1, 4].Text = "No";
				sprOI_Sheet1.Cells[7, 4].Text = "No";
				cboITRDueDate.SelectedIndex = 0;
			}
			TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls = new DataTable();
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			if (tbl_AuditorDtls.Rows.Count > 0)
			{
				cboAuditSec.Text = "Yes";
				j = 0;
				for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
				{
					if (Operators.CompareString(tbl_AuditorDtls.Rows[i]["AuditSection"].ToString(), "92E", false) == 0)
					{
						chk92E.Checked = true;
						cboITRDueDate.SelectedIndex = 2;
						if (Information.IsDate(tbl_AuditorDtls.Rows[i]["AuditDate"].ToString()))
						{
							msk92E.Text = tbl_AuditorDtls.Rows[i]["AuditDate"].ToString();
						}
						txt92EAckno.Text = tbl_AuditorDtls.Rows[i]["OtherAuditAckNo"].ToString();
					}
					else
					{
						if (j >= sprAuditSec_Sheet1.RowCount - 1)
						{
							sprAuditSec_Sheet1.RowCount++;
						}
						sprAuditSec_Sheet1.Cells[j, 0].Text = tbl_AuditorDtls.Rows[i]["AuditSection"].ToString();
						sprAuditSec_Sheet1.Cells[j, 2].Text = tbl_AuditorDtls.Rows[i]["AuditDate"].ToString();
						sprAuditSec_Sheet1.Cells[j, 1].Text = tbl_AuditorDtls.Rows[i]["AuditFlag"].ToString();
						sprAuditSec_Sheet1.Cells[j, 4].Text = tbl_AuditorDtls.Rows[i]["OtherAuditAckNo"].ToString();
						j++;
					}
				}
			}
			else
			{
				cboAuditSec.Text = "No";
			}
			TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls = new DataTable();
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
			{
				if (i >= sprAuditReport_Sheet1.RowCount - 1)
				{
					sprAuditReport_Sheet1.RowCount++;
				}
				sprAuditReport_Sheet1.Cells[i, 0].Text = tbl_AuditorDtls.Rows[i]["AuditAct"].ToString();
				if (Operators.CompareString(sprAuditReport_Sheet1.Cells[i, 0].Text, "", false) == 0)
				{
					sprAuditReport_Sheet1.Cells[i, 0].Value = 19;
					sprAuditReport_Sheet1.Cells[i, 4].Text = tbl_AuditorDtls.Rows[i]["AuditAct"].ToString();
				}
				sprAuditReport_Sheet1.Cells[i, 1].Text = tbl_AuditorDtls.Rows[i]["AuditSection"].ToString();
				sprAuditReport_Sheet1.Cells[i, 2].Text = tbl_AuditorDtls.Rows[i]["AuditFlag"].ToString();
				sprAuditReport_Sheet1.Cells[i, 3].Text = tbl_AuditorDtls.Rows[i]["AuditDate"].ToString();
			}
			tbl_AuditorDtls = new DataTable();
			TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
			{
				if (i > sprGoodsTraded_Sheet1.RowCount - 1)
				{
					sprGoodsTraded_Sheet1.RowCount++;
				}
				string strunit = "";
				if (tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					strunit = tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprGoodsTraded_Sheet1.Cells[i, 0].Text = tbl_AuditorDtls.Rows[i]["ItemName"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 1].Text = strunit;
				sprGoodsTraded_Sheet1.Cells[i, 2].Text = tbl_AuditorDtls.Rows[i]["OpeningStock"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 3].Text = tbl_AuditorDtls.Rows[i]["PurchasePreviousYr"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 4].Text = tbl_AuditorDtls.Rows[i]["SalesPreviousYr"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 5].Text = tbl_AuditorDtls.Rows[i]["ClosingStock"].ToString();
				sprGoodsTraded_Sheet1.Cells[i, 6].Text = tbl_AuditorDtls.Rows[i]["ShortageOrExcess"].ToString();
			}
			TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls.Clear();
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
			{
				if (i > sprRawmaterial_Sheet1.RowCount - 1)
				{
					sprRawmaterial_Sheet1.RowCount++;
				}
				string strunit = "";
				if (tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					strunit = tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprRawmaterial_Sheet1.Cells[i, 0].Text = tbl_AuditorDtls.Rows[i]["ItemName"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 1].Text = strunit;
				sprRawmaterial_Sheet1.Cells[i, 2].Text = tbl_AuditorDtls.Rows[i]["OpeningStock"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 3].Text = tbl_AuditorDtls.Rows[i]["PurchasePreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 4].Text = tbl_AuditorDtls.Rows[i]["ConsumptionPreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 5].Text = tbl_AuditorDtls.Rows[i]["SalesPreviousYr"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 6].Text = tbl_AuditorDtls.Rows[i]["ClosingStock"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 7].Text = tbl_AuditorDtls.Rows[i]["FinishedProdYield"].ToString();
				sprRawmaterial_Sheet1.Cells[i, 8].Text = tbl_AuditorDtls.Rows[i]["PercentYield"].ToString();
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[i, 8].Value)) > 0d)
				{
					sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[i, 8].Value)) / 100d);
				}
				sprRawmaterial_Sheet1.Cells[i, 9].Text = tbl_AuditorDtls.Rows[i]["ShortageOrExcess"].ToString();
			}
			TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			tbl_AuditorDtls.Clear();
			tbl_AuditorDtls = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= tbl_AuditorDtls.Rows.Count - 1; i++)
			{
				if (i > sprFinishedProduct_Sheet1.RowCount - 1)
				{
					sprFinishedProduct_Sheet1.RowCount++;
				}
				string strunit = "";
				if (tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
				{
					strunit = tbl_AuditorDtls.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
				}
				sprFinishedProduct_Sheet1.Cells[i, 0].Text = tbl_AuditorDtls.Rows[i]["ItemName"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 1].Text = strunit;
				sprFinishedProduct_Sheet1.Cells[i, 2].Text = tbl_AuditorDtls.Rows[i]["OpeningStock"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 3].Text = tbl_AuditorDtls.Rows[i]["PurchasePreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 4].Text = tbl_AuditorDtls.Rows[i]["QuanMfgPreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 5].Text = tbl_AuditorDtls.Rows[i]["SalesPreviousYr"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 6].Text = tbl_AuditorDtls.Rows[i]["ClosingStock"].ToString();
				sprFinishedProduct_Sheet1.Cells[i, 7].Text = tbl_AuditorDtls.Rows[i]["ShortageOrExcess"].ToString();
			}
			tbl_AuditorDtls.Dispose();
		}

		private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}
	}
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		private void FillDeduction80E_80EE_80EEA_80EEB_Details()
		{
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and Section='80E'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			int num = checked(table.Rows.Count - 1);
			int num2 = 0;
			while (num2 <= num)
			{
				if (num2 >= checked(sprInt80E_Sheet1.RowCount - 1))
				{
					checked{ sprInt80E_Sheet1.RowCount++; }
				}
				sprInt80E_Sheet1.Cells[num2, 0].Text = table.Rows[num2]["LoanTakenFrom"].ToString();
				sprInt80E_Sheet1.Cells[num2, 1].Value = table.Rows[num2]["BankName"].ToString();
				sprInt80E_Sheet1.Cells[num2, 2].Value = table.Rows[num2]["LoanACNo"].ToString();
				sprInt80E_Sheet1.Cells[num2, 3].Text = table.Rows[num2]["LoanSanctionDate"].ToString();
				sprInt80E_Sheet1.Cells[num2, 4].Value = table.Rows[num2]["LoanTotAmt"].ToString();
				sprInt80E_Sheet1.Cells[num2, 5].Value = Conversion.Val(table.Rows[num2]["LoanOutSandingAmt"].ToString());
				sprInt80E_Sheet1.Cells[num2, 6].Value = table.Rows[num2]["LoanIntAmt"].ToString();
				checked{ num2++; }
			}
			sprInt80E_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EE'";
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			int num3 = checked(table.Rows.Count - 1);
			for (num2 = 0; num2 <= num3; num2++)
			{
				if (num2 >= checked(sprInt80EE_Sheet1.RowCount - 1))
				{
					checked{ sprInt80EE_Sheet1.RowCount++; }
				}
				sprInt80EE_Sheet1.Cells[num2, 0].Text = table.Rows[num2]["LoanTakenFrom"].ToString();
				sprInt80EE_Sheet1.Cells[num2, 1].Value = table.Rows[num2]["BankName"].ToString();
				sprInt80EE_Sheet1.Cells[num2, 2].Value = Conversion.Val(table.Rows[num2]["LoanACNo"].ToString());
				sprInt80EE_Sheet1.Cells[num2, 3].Text = table.Rows[num2]["LoanSanctionDate"].ToString();
				sprInt80EE_Sheet1.Cells[num2, 4].Value = table.Rows[num2]["LoanTotAmt"].ToString();
				sprInt80EE_Sheet1.Cells[num2, 5].Value = Conversion.Val(table.Rows[num2]["LoanOutSandingAmt"].ToString());
				sprInt80EE_Sheet1.Cells[num2, 6].Value = table.Rows[num2]["LoanIntAmt"].ToString();
			}
			sprInt80EE_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEA'";
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			txt80EEAStampValue.Text = "";
			int num4 = checked(table.Rows.Count - 1);
			for (num2 = 0; num2 <= num4; num2++)
			{
				if (num2 >= checked(sprInt80EEA_Sheet1.RowCount - 1))
				{
					checked{ sprInt80EEA_Sheet1.RowCount++; }
				}
				txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(table.Rows[num2]["PropertyStampValue"].ToString()));
				sprInt80EEA_Sheet1.Cells[num2, 0].Text = table.Rows[num2]["LoanTakenFrom"].ToString();
				sprInt80EEA_Sheet1.Cells[num2, 1].Value = table.Rows[num2]["BankName"].ToString();
				sprInt80EEA_Sheet1.Cells[num2, 2].Value = Conversion.Val(table.Rows[num2]["LoanACNo"].ToString());
				sprInt80EEA_Sheet1.Cells[num2, 3].Text = table.Rows[num2]["LoanSanctionDate"].ToString();
				sprInt80EEA_Sheet1.Cells[num2, 4].Value = table.Rows[num2]["LoanTotAmt"].ToString();
				sprInt80EEA_Sheet1.Cells[num2, 5].Value = Conversion.Val(table.Rows[num2]["LoanOutSandingAmt"].ToString());
				sprInt80EEA_Sheet1.Cells[num2, 6].Value = table.Rows[num2]["LoanIntAmt"].ToString();
			}
			sprInt80EEA_Change(null, null);
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEB'";
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			int num5 = checked(table.Rows.Count - 1);
			for (num2 = 0; num2 <= num5; num2++)
			{
				if (num2 >= checked(sprInt80EEB_Sheet1.RowCount - 1))
				{
					checked{ sprInt80EEB_Sheet1.RowCount++; }
				}
				sprInt80EEB_Sheet1.Cells[num2, 0].Text = table.Rows[num2]["LoanTakenFrom"].ToString();
				sprInt80EEB_Sheet1.Cells[num2, 1].Value = table.Rows[num2]["BankName"].ToString();
				sprInt80EEB_Sheet1.Cells[num2, 2].Value = Conversion.Val(table.Rows[num2]["LoanACNo"].ToString());
				sprInt80EEB_Sheet1.Cells[num2, 3].Text = table.Rows[num2]["LoanSanctionDate"].ToString();
				sprInt80EEB_Sheet1.Cells[num2, 4].Value = table.Rows[num2]["LoanTotAmt"].ToString();
				sprInt80EEB_Sheet1.Cells[num2, 5].Value = Conversion.Val(table.Rows[num2]["LoanOutSandingAmt"].ToString());
				sprInt80EEB_Sheet1.Cells[num2, 6].Value = table.Rows[num2]["LoanIntAmt"].ToString();
				sprInt80EEB_Sheet1.Cells[num2, 7].Value = Conversion.Val(table.Rows[num2]["VehicleRegNo"].ToString());
			}
			sprInt80EEB_Change(null, null);
		}

		public void FillDeduction80GGC_80DD_80U()
		{
			DataTable dataTable = new DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			checked{ dataTable = new DataTable(); }
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int num = checked(dataTable.Rows.Count - 1);
			i = 0;
			while (i <= num)
			{
				if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
				{
					checked{ spr80GGC_Sheet1.RowCount++; }
				}
				checked
				{
					spr80GGC_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["ContributionDate"].ToString();
					spr80GGC_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["CashContribution"].ToString();
					spr80GGC_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["OthContribution"].ToString();
					spr80GGC_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["Totalcontribution"].ToString();
					spr80GGC_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["Eligiblecontribution"].ToString();
					spr80GGC_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
					spr80GGC_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["IFSCCode"].ToString();
					i++;
				}
			}
			spr80GGC_Change(null, null);
			TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			checked{ dataTable = new DataTable(); }
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int num2 = checked(dataTable.Rows.Count - 1);
			checked
			{
				for (i = 0; i <= num2; i++)
				{
					if (i >= spr80DD_Sheet1.RowCount - 1)
					{
						spr80DD_Sheet1.RowCount++;
					}
					spr80DD_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DisableNature"].ToString();
					spr80DD_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DeductionAmount"].ToString();
					spr80DD_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["DependType"].ToString();
					spr80DD_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["DependPAN"].ToString();
					spr80DD_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["DependAadhaar"].ToString();
					if (Information.IsDate(dataTable.Rows[i]["FrmFilingDate"].ToString()))
					{
						spr80DD_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["FrmFilingDate"].ToString();
					}
					spr80DD_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["frmAckNo"].ToString();
					spr80DD_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["UDIDNo"].ToString();
					spr80DD_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["TypeOfDisability"].ToString();
				}
			}
			TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			checked{ dataTable = new DataTable(); }
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			string text = "";
			int num3 = checked(dataTable.Rows.Count - 1);
			checked
			{
				for (i = 0; i <= num3; i++)
				{
					if (i >= spr80U_Sheet1.RowCount - 1)
					{
						spr80U_Sheet1.RowCount++;
					}
					spr80U_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DisableNature"].ToString();
					spr80U_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DeductionAmount"].ToString();
					text = "";
					if (Information.IsDate(dataTable.Rows[i]["FrmFilingDate"].ToString()))
					{
						text = dataTable.Rows[i]["FrmFilingDate"].ToString();
					}
					spr80U_Sheet1.Cells[i, 2].Text = text;
					spr80U_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["frmAckNo"].ToString();
					spr80U_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["UDIDNo"].ToString();
					spr80U_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["TypeOfDisability"].ToString();
				}
			}
		}

		private void FillAuditorDetails_OI_QD()
		{
			int num = default(int);
			txtAuditorName.Items.Clear();
			TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			int num2 = checked(table.Rows.Count - 1);
			for (num = 0; num <= num2; num = checked(num + 1))
			{
				Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(table.Rows[num][0].ToString())));
			}
			TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			checked{ table = new DataTable(); }
			table = Connect.GetTable(TPITRMod1.strsql);
			if (table.Rows.Count > 0)
			{
				if (Operators.CompareString(table.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
				{
					cboSec44AAYesNo.Text = "Yes";
				}
				else
				{
					cboSec44AAYesNo.Text = "No";
				}
				if (Operators.CompareString(table.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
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
				if (Operators.CompareString(table.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
				{
					cboAccountant.Text = "Yes";
				}
				mskFurnishingDate.Text = table.Rows[0]["AuditFurnishDate"].ToString();
				if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[0]["AuditorName"])))
				{
					Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(table.Rows[0]["AuditorName"].ToString())));
					txtAuditorName.Text = table.Rows[0]["AuditorName"].ToString();
				}
				txtAuditorMembershipNo.Text = table.Rows[0]["AuditorMemNo"].ToString();
				mskDateofAuditReport1.Text = table.Rows[0]["AuditDate"].ToString();
				txtAuditorNameProprietorshipFirm.Text = table.Rows[0]["AuditorFirmName"].ToString();
				mskAudFrmPAN.Text = table.Rows[0]["AuditorPAN"].ToString();
				txtAuditFirmRegNo.Text = table.Rows[0]["FirmRegNo"].ToString();
				txtAudFrmAadhaar.Text = table.Rows[0]["AudFrmAadhaar"].ToString();
				txtAuditReportAckNo.Text = table.Rows[0]["AuditAckNo"].ToString();
				txtAuditReportUDIN.Text = table.Rows[0]["UDINNo"].ToString();
				if (Operators.CompareString(table.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
				{
					chk44ABsales.Checked = true;
				}
				else
				{
					chk44ABsales.Checked = false;
				}
				if (Operators.CompareString(table.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
				{
					chk44AD.Checked = true;
				}
				else
				{
					chk44AD.Checked = false;
				}
				if (Operators.CompareString(table.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
				{
					chk44ADA.Checked = true;
				}
				else
				{
					chk44ADA.Checked = false;
				}
				if (Operators.CompareString(table.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
				{
					chk44AE.Checked = true;
				}
				else
				{
					chk44AE.Checked = false;
				}
				if (Operators.CompareString(table.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
				{
					chk44BB.Checked = true;
				}
				else
				{
					chk44BB.Checked = false;
				}
				if (Operators.CompareString(table.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
				{
					chk44ABOther.Checked = true;
				}
				else
				{
					chk44ABOther.Checked = false;
				}
				sprOI_Sheet1.Cells[0, 4].Text = table.Rows[0]["MethodOfAccounting"].ToString();
				if (Operators.CompareString(sprOI_Sheet1.Cells[0, 4].Text, "", false) == 0)
				{
					sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
				}
				if (Operators.CompareString(table.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
				{
					sprOI_Sheet1.Cells[1, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[5, 4].Text = table.Rows[0]["RawMaterial"].ToString();
				sprOI_Sheet1.Cells[6, 4].Text = table.Rows[0]["FinishedGoods"].ToString();
				if (Operators.CompareString(table.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
				{
					sprOI_Sheet1.Cells[7, 4].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[7, 4].Text = "No";
				}
				sprOI_Sheet1.Cells[8, 4].Text = table.Rows[0]["EffectOnPLFromValuation"].ToString();
				sprOI_Sheet1.Cells[11, 4].Text = table.Rows[0]["AmtSec28"].ToString();
				sprOI_Sheet1.Cells[12, 4].Text = table.Rows[0]["Credits"].ToString();
				sprOI_Sheet1.Cells[13, 4].Text = table.Rows[0]["EscalationClaims"].ToString();
				sprOI_Sheet1.Cells[14, 4].Text = table.Rows[0]["OtherItem"].ToString();
				sprOI_Sheet1.Cells[15, 4].Text = table.Rows[0]["CapitalReceipt"].ToString();
				sprOI_Sheet1.Cells[90, 4].Text = table.Rows[0]["ExciseDuty"].ToString();
				sprOI_Sheet1.Cells[91, 4].Text = table.Rows[0]["ServiceTax"].ToString();
				sprOI_Sheet1.Cells[92, 4].Text = table.Rows[0]["VAT"].ToString();
				sprOI_Sheet1.Cells[93, 4].Text = table.Rows[0]["CGST"].ToString();
				sprOI_Sheet1.Cells[94, 4].Text = table.Rows[0]["SGST"].ToString();
				sprOI_Sheet1.Cells[95, 4].Text = table.Rows[0]["IGST"].ToString();
				sprOI_Sheet1.Cells[96, 4].Text = table.Rows[0]["UTGST"].ToString();
				sprOI_Sheet1.Cells[97, 4].Text = table.Rows[0]["OtherTax"].ToString();
				if (Conversion.Val(sprOI_Sheet1.Cells[103, 4].Text) == 0.0)
				{
					sprOI_Sheet1.Cells[103, 4].Text = table.Rows[0]["IncomePriorPeriod"].ToString();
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
			TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			checked{ table = new DataTable(); }
			table = Connect.GetTable(TPITRMod1.strsql);
			if (table.Rows.Count > 0)
			{
				cboAuditSec.Text = "Yes";
				j = 0;
				int num4 = checked(table.Rows.Count - 1);
				checked
				{
					for (num = 0; num <= num4; num++)
					{
						if (Operators.CompareString(table.Rows[num]["AuditSection"].ToString(), "92E", false) == 0)
						{
							chk92E.Checked = true;
							cboITRDueDate.SelectedIndex = 2;
							if (Information.IsDate(table.Rows[num]["AuditDate"].ToString()))
							{
								msk92E.Text = table.Rows[num]["AuditDate"].ToString();
							}
							txt92EAckno.Text = table.Rows[num]["OtherAuditAckNo"].ToString();
						}
						else
						{
							if (j >= sprAuditSec_Sheet1.RowCount - 1)
							{
								sprAuditSec_Sheet1.RowCount++;
							}
							sprAuditSec_Sheet1.Cells[j, 0].Text = table.Rows[num]["AuditSection"].ToString();
							sprAuditSec_Sheet1.Cells[j, 2].Text = table.Rows[num]["AuditDate"].ToString();
							sprAuditSec_Sheet1.Cells[j, 1].Text = table.Rows[num]["AuditFlag"].ToString();
							sprAuditSec_Sheet1.Cells[j, 4].Text = table.Rows[num]["OtherAuditAckNo"].ToString();
							j = checked(j + 1);
						}
					}
				}
			}
			else
			{
				cboAuditSec.Text = "No";
			}
			TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			checked{ table = new DataTable(); }
			table = Connect.GetTable(TPITRMod1.strsql);
			int num5 = checked(table.Rows.Count - 1);
			checked
			{
				for (num = 0; num <= num5; num++)
				{
					if (num >= sprAuditReport_Sheet1.RowCount - 1)
					{
						sprAuditReport_Sheet1.RowCount++;
					}
					sprAuditReport_Sheet1.Cells[num, 0].Text = table.Rows[num]["AuditAct"].ToString();
					if (Operators.CompareString(sprAuditReport_Sheet1.Cells[num, 0].Text, "", false) == 0)
					{
						sprAuditReport_Sheet1.Cells[num, 0].Value = 19;
						sprAuditReport_Sheet1.Cells[num, 4].Text = table.Rows[num]["AuditAct"].ToString();
					}
					sprAuditReport_Sheet1.Cells[num, 1].Text = table.Rows[num]["AuditSection"].ToString();
					sprAuditReport_Sheet1.Cells[num, 2].Text = table.Rows[num]["AuditFlag"].ToString();
					sprAuditReport_Sheet1.Cells[num, 3].Text = table.Rows[num]["AuditDate"].ToString();
				}
			}
			checked{ table = new DataTable(); }
			TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			int num6 = checked(table.Rows.Count - 1);
			checked
			{
				for (num = 0; num <= num6; num++)
				{
					if (num > sprGoodsTraded_Sheet1.RowCount - 1)
					{
						sprGoodsTraded_Sheet1.RowCount++;
					}
					string text = "";
					if (table.Rows[num]["UnitOfMeasure"].ToString().Contains("-"))
					{
						text = table.Rows[num]["UnitOfMeasure"].ToString().Split('-')[1];
					}
					sprGoodsTraded_Sheet1.Cells[num, 0].Text = table.Rows[num]["ItemName"].ToString();
					sprGoodsTraded_Sheet1.Cells[num, 1].Text = text;
					sprGoodsTraded_Sheet1.Cells[num, 2].Text = table.Rows[num]["OpeningStock"].ToString();
					sprGoodsTraded_Sheet1.Cells[num, 3].Text = table.Rows[num]["PurchasePreviousYr"].ToString();
					sprGoodsTraded_Sheet1.Cells[num, 4].Text = table.Rows[num]["SalesPreviousYr"].ToString();
					sprGoodsTraded_Sheet1.Cells[num, 5].Text = table.Rows[num]["ClosingStock"].ToString();
					sprGoodsTraded_Sheet1.Cells[num, 6].Text = table.Rows[num]["ShortageOrExcess"].ToString();
				}
			}
			TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			table.Clear();
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			int num7 = checked(table.Rows.Count - 1);
			checked
			{
				for (num = 0; num <= num7; num++)
				{
					if (num > sprRawmaterial_Sheet1.RowCount - 1)
					{
						sprRawmaterial_Sheet1.RowCount++;
					}
					string text2 = "";
					if (table.Rows[num]["UnitOfMeasure"].ToString().Contains("-"))
					{
						text2 = table.Rows[num]["UnitOfMeasure"].ToString().Split('-')[1];
					}
					sprRawmaterial_Sheet1.Cells[num, 0].Text = table.Rows[num]["ItemName"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 1].Text = text2;
					sprRawmaterial_Sheet1.Cells[num, 2].Text = table.Rows[num]["OpeningStock"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 3].Text = table.Rows[num]["PurchasePreviousYr"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 4].Text = table.Rows[num]["ConsumptionPreviousYr"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 5].Text = table.Rows[num]["SalesPreviousYr"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 6].Text = table.Rows[num]["ClosingStock"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 7].Text = table.Rows[num]["FinishedProdYield"].ToString();
					sprRawmaterial_Sheet1.Cells[num, 8].Text = table.Rows[num]["PercentYield"].ToString();
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[num, 8].Value)) > 0.0)
					{
						sprRawmaterial_Sheet1.Cells[num, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[num, 8].Value)) / 100.0);
					}
					sprRawmaterial_Sheet1.Cells[num, 9].Text = table.Rows[num]["ShortageOrExcess"].ToString();
				}
			}
			TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			table.Clear();
			checked{ table = Connect.GetTable(TPITRMod1.strsql); }
			int num8 = checked(table.Rows.Count - 1);
			checked
			{
				for (num = 0; num <= num8; num++)
				{
					if (num > sprFinishedProduct_Sheet1.RowCount - 1)
					{
						sprFinishedProduct_Sheet1.RowCount++;
					}
					string text3 = "";
					if (table.Rows[num]["UnitOfMeasure"].ToString().Contains("-"))
					{
						text3 = table.Rows[num]["UnitOfMeasure"].ToString().Split('-')[1];
					}
					sprFinishedProduct_Sheet1.Cells[num, 0].Text = table.Rows[num]["ItemName"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 1].Text = text3;
					sprFinishedProduct_Sheet1.Cells[num, 2].Text = table.Rows[num]["OpeningStock"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 3].Text = table.Rows[num]["PurchasePreviousYr"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 4].Text = table.Rows[num]["QuanMfgPreviousYr"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 5].Text = table.Rows[num]["SalesPreviousYr"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 6].Text = table.Rows[num]["ClosingStock"].ToString();
					sprFinishedProduct_Sheet1.Cells[num, 7].Text = table.Rows[num]["ShortageOrExcess"].ToString();
				}
			}
			table.Dispose();
		}

		private void cboSec44ABabYesNo_SelectedIndexChanged(Object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}
	}
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Convert.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + SqlText(TPITRMod1.strAY) + "' and Section='80E'";
            DataTable loTable = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(loTable.Rows.Count - 1); i++)
            {
                if (i >= sprInt80E_Sheet1.RowCount - 1)
                {
                    sprInt80E_Sheet1.RowCount += 1;
                }

                sprInt80E_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80E_Sheet1.Cells[i, 1].Value = loTable.Rows[i]["BankName"].ToString();
                sprInt80E_Sheet1.Cells[i, 2].Value = loTable.Rows[i]["LoanACNo"].ToString();
                sprInt80E_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80E_Sheet1.Cells[i, 4].Value = loTable.Rows[i]["LoanTotAmt"].ToString();
                sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(loTable.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80E_Sheet1.Cells[i, 6].Value = loTable.Rows[i]["LoanIntAmt"].ToString();
            }

            sprInt80E_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Convert.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + SqlText(TPITRMod1.strAY) + "' and Section='80EE'";
            loTable = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(loTable.Rows.Count - 1); i++)
            {
                if (i >= sprInt80EE_Sheet1.RowCount - 1)
                {
                    sprInt80EE_Sheet1.RowCount += 1;
                }

                sprInt80EE_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EE_Sheet1.Cells[i, 1].Value = loTable.Rows[i]["BankName"].ToString();
                sprInt80EE_Sheet1.Cells[i, 2].Value = Conversion.Val(loTable.Rows[i]["LoanACNo"].ToString());
                sprInt80EE_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EE_Sheet1.Cells[i, 4].Value = loTable.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(loTable.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EE_Sheet1.Cells[i, 6].Value = loTable.Rows[i]["LoanIntAmt"].ToString();
            }

            sprInt80EE_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Convert.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + SqlText(TPITRMod1.strAY) + "' and Section='80EEA'";
            loTable = Connect.GetTable(TPITRMod1.strsql);
            txt80EEAStampValue.Text = "";
            for (var i = 0; i <= Convert.ToInt16(loTable.Rows.Count - 1); i++)
            {
                if (i >= sprInt80EEA_Sheet1.RowCount - 1)
                {
                    sprInt80EEA_Sheet1.RowCount += 1;
                }
                txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(loTable.Rows[i]["PropertyStampValue"].ToString()));
                sprInt80EEA_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 1].Value = loTable.Rows[i]["BankName"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 2].Value = Conversion.Val(loTable.Rows[i]["LoanACNo"].ToString());
                sprInt80EEA_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 4].Value = loTable.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(loTable.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EEA_Sheet1.Cells[i, 6].Value = loTable.Rows[i]["LoanIntAmt"].ToString();
            }

            sprInt80EEA_Change(null, null);

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + Convert.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + SqlText(TPITRMod1.strAY) + "' and Section='80EEB'";
            loTable = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(loTable.Rows.Count - 1); i++)
            {
                if (i >= sprInt80EEB_Sheet1.RowCount - 1)
                {
                    sprInt80EEB_Sheet1.RowCount += 1;
                }

                sprInt80EEB_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["LoanTakenFrom"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 1].Value = loTable.Rows[i]["BankName"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 2].Value = Conversion.Val(loTable.Rows[i]["LoanACNo"].ToString());
                sprInt80EEB_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["LoanSanctionDate"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 4].Value = loTable.Rows[i]["LoanTotAmt"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(loTable.Rows[i]["LoanOutSandingAmt"].ToString());
                sprInt80EEB_Sheet1.Cells[i, 6].Value = loTable.Rows[i]["LoanIntAmt"].ToString();
                sprInt80EEB_Sheet1.Cells[i, 7].Value = Conversion.Val(loTable.Rows[i]["VehicleRegNo"].ToString());
            }

            sprInt80EEB_Change(null, null);
        }

        public void FillDeduction80GGC_80DD_80U()
        {
            DataTable loTable = new DataTable();

            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            loTable = new DataTable();
            loTable = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= Convert.ToInt32(loTable.Rows.Count - 1); i++)
            {
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount += 1;
                }

                spr80GGC_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = loTable.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = loTable.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = loTable.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = loTable.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = loTable.Rows[i]["IFSCCode"].ToString();
                spr80GGC_Sheet1.Cells[i, 7].Text = loTable.Rows[i]["Name"].ToString();
                spr80GGC_Sheet1.Cells[i, 8].Text = loTable.Rows[i]["PAN"].ToString();
            }

            spr80GGC_Change(null, null);

            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            loTable = new DataTable();
            loTable = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= Convert.ToInt32(loTable.Rows.Count - 1); i++)
            {
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    spr80DD_Sheet1.RowCount += 1;
                }

                spr80DD_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = loTable.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = loTable.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = loTable.Rows[i]["DependAadhaar"].ToString();
                if (Information.IsDate(loTable.Rows[i]["FrmFilingDate"].ToString()))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = loTable.Rows[i]["FrmFilingDate"].ToString();
                }

                spr80DD_Sheet1.Cells[i, 6].Text = loTable.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = loTable.Rows[i]["UDIDNo"].ToString();
                spr80DD_Sheet1.Cells[i, 8].Text = loTable.Rows[i]["TypeOfDisability"].ToString();
            }

            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            loTable = new DataTable();
            loTable = Connect.GetTable(TPITRMod1.strsql);
            var lsFrmFilingDate = "";
            for (i = 0; i <= Convert.ToInt32(loTable.Rows.Count - 1); i++)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    spr80U_Sheet1.RowCount += 1;
                }

                spr80U_Sheet1.Cells[i, 0].Text = loTable.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = loTable.Rows[i]["DeductionAmount"].ToString();
                if (Information.IsDate(loTable.Rows[i]["FrmFilingDate"].ToString()))
                {
                    lsFrmFilingDate = loTable.Rows[i]["FrmFilingDate"].ToString();
                }

                spr80U_Sheet1.Cells[i, 2].Text = lsFrmFilingDate;

                spr80U_Sheet1.Cells[i, 3].Text = loTable.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = loTable.Rows[i]["UDIDNo"].ToString();
                spr80U_Sheet1.Cells[i, 5].Text = loTable.Rows[i]["TypeOfDisability"].ToString();
            }
        }

        private void FillAuditorDetails_OI_QD()
        {
            txtAuditorName.Items.Clear();
            TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
            DataTable RsData = Connect.GetTable(TPITRMod1.strsql);

            for (var i = 0; i <= RsData.Rows.Count - 1; i++)
            {
                Strings.Trim(txtAuditorName.Items.Add(RsData.Rows[i][0].ToString()).ToString());
            }
            TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData = new DataTable();
            RsData = Connect.GetTable(TPITRMod1.strsql);
            if (RsData.Rows.Count > 0)
            {
                if (Operators.CompareString(RsData.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
                {
                    cboSec44AAYesNo.Text = "Yes";
                }
                else
                {
                    cboSec44AAYesNo.Text = "No";
                }

                if (Operators.CompareString(RsData.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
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

                if (Operators.CompareString(RsData.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
                {
                    cboAccountant.Text = "Yes";
                }

                if (!Information.IsDBNull(RsData.Rows[0]["AuditorName"]))
                {
                    Strings.Trim(txtAuditorName.Items.Add(RsData.Rows[0]["AuditorName"]).ToString());
                    txtAuditorName.Text = RsData.Rows[0]["AuditorName"].ToString();
                }

                mskFurnishingDate.Text = RsData.Rows[0]["AuditFurnishDate"].ToString();
                txtAuditorNameProprietorshipFirm.Text = RsData.Rows[0]["AuditorFirmName"].ToString();
                mskAudFrmPAN.Text = RsData.Rows[0]["AuditorPAN"].ToString();
                txtAudFrmAadhaar.Text = RsData.Rows[0]["AudFrmAadhaar"].ToString();
                txtAuditReportAckNo.Text = RsData.Rows[0]["AuditAckNo"].ToString();

                if (Operators.CompareString(RsData.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
                {
                    chk44ABsales.Checked = true;
                }
                else
                {
                    chk44ABsales.Checked = false;
                }

                if (Operators.CompareString(RsData.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
                {
                    chk44AD.Checked = true;
                }
                else
                {
                    chk44AD.Checked = false;
                }

                if (Operators.CompareString(RsData.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
                {
                    chk44ADA.Checked = true;
                }
                else
                {
                    chk44ADA.Checked = false;
                }

                if (Operators.CompareString(RsData.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
                {
                    chk44AE.Checked = true;
                }
                else
                {
                    chk44AE.Checked = false;
                }

                if (Operators.CompareString(RsData.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
                {
                    chk44BB.Checked = true;
                }
                else
                {
                    chk44BB.Checked = false;
                }

                if (Operators.CompareString(RsData.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
                {
                    chk44ABOther.Checked = true;
                }
                else
                {
                    chk44ABOther.Checked = false;
                }

                sprOI_Sheet1.Cells[0, 4].Text = RsData.Rows[0]["MethodOfAccounting"].ToString();
                if (Operators.CompareString(sprOI_Sheet1.Cells[0, 4].Text, "", false) == 0)
                {
                    sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
                }

                if (Operators.CompareString(RsData.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
                {
                    sprOI_Sheet1.Cells[1, 4].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, 4].Text = "No";
                }

                sprOI_Sheet1.Cells[5, 4].Text = RsData.Rows[0]["RawMaterial"].ToString();
                sprOI_Sheet1.Cells[6, 4].Text = RsData.Rows[0]["FinishedGoods"].ToString();
                if (Operators.CompareString(RsData.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
                {
                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[7, 4].Text = "No";
                }

                sprOI_Sheet1.Cells[8, 4].Text = RsData.Rows[0]["EffectOnPLFromValuation"].ToString();
                sprOI_Sheet1.Cells[11, 4].Text = RsData.Rows[0]["AmtSec28"].ToString();
                sprOI_Sheet1.Cells[12, 4].Text = RsData.Rows[0]["Credits"].ToString();
                sprOI_Sheet1.Cells[13, 4].Text = RsData.Rows[0]["EscalationClaims"].ToString();
                sprOI_Sheet1.Cells[14, 4].Text = RsData.Rows[0]["OtherItem"].ToString();
                sprOI_Sheet1.Cells[15, 4].Text = RsData.Rows[0]["CapitalReceipt"].ToString();
                sprOI_Sheet1.Cells[90, 4].Text = RsData.Rows[0]["ExciseDuty"].ToString();
                sprOI_Sheet1.Cells[91, 4].Text = RsData.Rows[0]["ServiceTax"].ToString();
                sprOI_Sheet1.Cells[92, 4].Text = RsData.Rows[0]["VAT"].ToString();
                sprOI_Sheet1.Cells[93, 4].Text = RsData.Rows[0]["CGST"].ToString();
                sprOI_Sheet1.Cells[94, 4].Text = RsData.Rows[0]["SGST"].ToString();
                sprOI_Sheet1.Cells[95, 4].Text = RsData.Rows[0]["IGST"].ToString();
                sprOI_Sheet1.Cells[96, 4].Text = RsData.Rows[0]["UTGST"].ToString();
                sprOI_Sheet1.Cells[97, 4].Text = RsData.Rows[0]["OtherTax"].ToString();

                if (Conversion.Val(sprOI_Sheet1.Cells[103, 4].Text) == 0.0d)
                {
                    sprOI_Sheet1.Cells[103, 4].Text = RsData.Rows[0]["IncomePriorPeriod"].ToString();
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

            TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData = new DataTable();
            RsData = Connect.GetTable(TPITRMod1.strsql);
            if (RsData.Rows.Count > 0)
            {
                cboAuditSec.Text = "Yes";
                j = 0;
                for (var i = 0; i <= Convert.ToInt16(RsData.Rows.Count - 1); i++)
                {
                    if (Operators.CompareString(RsData.Rows[i]["AuditSection"].ToString(), "92E", false) == 0)
                    {
                        chk92E.Checked = true;
                        cboITRDueDate.SelectedIndex = 2;
                        if (Information.IsDate(RsData.Rows[i]["AuditDate"].ToString()))
                        {
                            msk92E.Text = RsData.Rows[i]["AuditDate"].ToString();
                        }

                        txt92EAckno.Text = RsData.Rows[i]["OtherAuditAckNo"].ToString();
                    }
                    else
                    {
                        if (j >= sprAuditSec_Sheet1.RowCount - 1)
                        {
                            sprAuditSec_Sheet1.RowCount += 1;
                        }

                        sprAuditSec_Sheet1.Cells[j, 0].Text = RsData.Rows[i]["AuditSection"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 2].Text = RsData.Rows[i]["AuditDate"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 1].Text = RsData.Rows[i]["AuditFlag"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 4].Text = RsData.Rows[i]["OtherAuditAckNo"].ToString();
                        j += 1;
                    }
                }
            }
            else
            {
                cboAuditSec.Text = "No";
            }

            TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData = new DataTable();
            RsData = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(RsData.Rows.Count - 1); i++)
            {
                if (i >= sprAuditReport_Sheet1.RowCount - 1)
                {
                    sprAuditReport_Sheet1.RowCount += 1;
                }

                sprAuditReport_Sheet1.Cells[i, 0].Text = RsData.Rows[i]["AuditAct"].ToString();
                if (Operators.CompareString(sprAuditReport_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    sprAuditReport_Sheet1.Cells[i, 0].Value = 19;
                    sprAuditReport_Sheet1.Cells[i, 4].Text = RsData.Rows[i]["AuditAct"].ToString();
                }

                sprAuditReport_Sheet1.Cells[i, 1].Text = RsData.Rows[i]["AuditSection"].ToString();
                sprAuditReport_Sheet1.Cells[i, 2].Text = RsData.Rows[i]["AuditFlag"].ToString();
                sprAuditReport_Sheet1.Cells[i, 3].Text = RsData.Rows[i]["AuditDate"].ToString();
            }

            RsData = new DataTable();
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(RsData.Rows.Count - 1); i++)
            {
                if (i > (sprGoodsTraded_Sheet1.RowCount - 1))
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                var lsValue = "";
                if (RsData.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    lsValue = RsData.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                sprGoodsTraded_Sheet1.Cells[i, 0].Text = RsData.Rows[i]["ItemName"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 1].Text = lsValue;
                sprGoodsTraded_Sheet1.Cells[i, 2].Text = RsData.Rows[i]["OpeningStock"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 3].Text = RsData.Rows[i]["PurchasePreviousYr"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 4].Text = RsData.Rows[i]["SalesPreviousYr"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 5].Text = RsData.Rows[i]["ClosingStock"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 6].Text = RsData.Rows[i]["ShortageOrExcess"].ToString();
            }

            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData.Clear();
            RsData = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 0, loopTo1 = Convert.ToInt16(RsData.Rows.Count - 1); i <= loopTo1; i++)
            {
                if (i > sprRawmaterial_Sheet1.RowCount - 1)
                {
                    sprRawmaterial_Sheet1.RowCount += 1;
                }

                var lsValue = "";
                if (RsData.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    lsValue = RsData.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                sprRawmaterial_Sheet1.Cells[i, 0].Text = RsData.Rows[i]["ItemName"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 1].Text = lsValue;
                sprRawmaterial_Sheet1.Cells[i, 2].Text = RsData.Rows[i]["OpeningStock"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 3].Text = RsData.Rows[i]["PurchasePreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 4].Text = RsData.Rows[i]["ConsumptionPreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 5].Text = RsData.Rows[i]["SalesPreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 6].Text = RsData.Rows[i]["ClosingStock"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 7].Text = RsData.Rows[i]["FinishedProdYield"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 8].Text = RsData.Rows[i]["PercentYield"].ToString();
                if (Conversion.Val(sprRawmaterial_Sheet1.Cells[i, 8].Value) > 0.0d)
                {
                    sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(Conversion.Val(sprRawmaterial_Sheet1.Cells[i, 8].Value) / 100.0d);
                }

                sprRawmaterial_Sheet1.Cells[i, 9].Text = RsData.Rows[i]["ShortageOrExcess"].ToString();
            }

            TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + Convert.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            RsData.Clear();
            RsData = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= Convert.ToInt16(RsData.Rows.Count - 1); i++)
            {
                if (i > (sprFinishedProduct_Sheet1.RowCount - 1))
                {
                    sprFinishedProduct_Sheet1.RowCount += 1;
                }

                var lsValue = "";
                if (RsData.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    lsValue = RsData.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                sprFinishedProduct_Sheet1.Cells[i, 0].Text = RsData.Rows[i]["ItemName"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 1].Text = lsValue;
                sprFinishedProduct_Sheet1.Cells[i, 2].Text = RsData.Rows[i]["OpeningStock"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 3].Text = RsData.Rows[i]["PurchasePreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 4].Text = RsData.Rows[i]["QuanMfgPreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 5].Text = RsData.Rows[i]["SalesPreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 6].Text = RsData.Rows[i]["ClosingStock"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 7].Text = RsData.Rows[i]["ShortageOrExcess"].ToString();
            }

            RsData.Dispose();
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

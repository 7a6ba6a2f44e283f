using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;


namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        public void ImportPartA_GEN2(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo))
            {
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg))
                {
                    if ((ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg ?? "") == "Y")
                    {
                        cboSec44AAYesNo.Text = "Yes";
                    }

                    else
                    {
                        cboSec44AAYesNo.Text = "No";
                    }
                }

                if ((ITR3.PartA_GEN2.AuditInfo.IncDclrdUs ?? "") == "Y")
                {
                    cboIncDclrdUs.Text = "Yes";
                }

                else
                {
                    cboIncDclrdUs.Text = "No";
                }

                if ((ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr ?? "") == "Y")
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 0;
                }

                else
                {
                    if ((ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr ?? "") == "N")
                    {
                        cboTotalSalesExcOneCr.SelectedIndex = 1;
                    }

                    else
                    {
                        if ((ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr ?? "") == "M")
                        {
                            cboTotalSalesExcOneCr.SelectedIndex = 2;
                        }

                    }

                }

                if ((ITR3.PartA_GEN2.AuditInfo.AgrOFAllAmtsRcvd ?? "") == "Y")
                {
                    cboAgrOFAllAmtsRcvd.Text = "Yes";
                }

                else
                {
                    cboAgrOFAllAmtsRcvd.Text = "No";
                }

                if ((ITR3.PartA_GEN2.AuditInfo.AgrOFAllPayMade ?? "") == "Y")
                {
                    cboAgrOFAllPayMade.Text = "Yes";
                }

                else
                {
                    cboAgrOFAllPayMade.Text = "No";
                }

                if ((ITR3.PartA_GEN2.AuditInfo.LiableSec44ABflg ?? "") == "Y")
                {
                    cboSec44ABabYesNo.Text = "Yes";
                }

                else
                {
                    cboSec44ABabYesNo.Text = "No";
                }

                if ((ITR3.PartA_GEN2.AuditInfo.AuditAccountantFlg ?? "") == "Y")
                {
                    cboAccountant.Text = "Yes";
                }

                else
                {
                    cboAccountant.Text = "No";
                }

                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }

                txtAuditorName.Text = ITR3.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR3.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmName;
                txtAuditFirmRegNo.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmRegNo;
                mskAudFrmPAN.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                if (Information.IsDate(ITR3.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
                }

                txtAuditReportAckNo.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR3.PartA_GEN2.AuditInfo.UDIN;
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB))
                {
                    if ((ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB ?? "") == "bi")
                    {
                        chk44ABsales.Checked = true;
                    }

                    else
                    {
                        chk44ABsales.Checked = false;
                    }

                    if ((ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB ?? "") == "bii")
                    {
                        if ((ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AD ?? "") == "Y")
                        {
                            chk44AD.Checked = true;
                        }

                        else
                        {
                            chk44AD.Checked = false;
                        }

                        if ((ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44ADA ?? "") == "Y")
                        {
                            chk44ADA.Checked = true;
                        }

                        else
                        {
                            chk44ADA.Checked = false;
                        }

                        if ((ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AE ?? "") == "Y")
                        {
                            chk44AE.Checked = true;
                        }

                        else
                        {
                            chk44AE.Checked = false;
                        }

                        if ((ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44BB ?? "") == "Y")
                        {
                            chk44BB.Checked = true;
                        }

                        else
                        {
                            chk44BB.Checked = false;
                        }
                    }

                    if ((ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB ?? "") == "biii")
                    {
                        chk44ABOther.Checked = true;
                    }

                    else
                    {
                        chk44ABOther.Checked = false;
                    }
                }

                chk92E.Checked = (ITR3.PartA_GEN2.AuditInfo.LiableSec92Eflg ?? "") == "Y";
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E))
                {
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit))
                    {
                        msk92E.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                    }

                    txt92EAckno.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.AckNum92E);
                }

                i = 0;

                // For Audit Details Grid
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails) == false)
                {
                    foreach (var AD in ITR3.PartA_GEN2.AuditInfo.AuditDetails)
                    {
                        if ((AD.AuditedSection ?? "") != "")
                        {
                            cboAuditSec.Text = "Yes";
                            if (i >= sprAuditSec_Sheet1.RowCount - 1)
                                sprAuditSec_Sheet1.RowCount += 1;
                            sprAuditSec_Sheet1.Cells[i, 0].Text = AD.AuditedSection;
                            sprAuditSec_Sheet1.Cells[i, 1].Value = AD.AuditFlag;
                            if (Information.IsDate(AD.DateOfAudit))
                            {
                                sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AD.DateOfAudit), "dd/MM/yyyy");
                            }

                            sprAuditSec_Sheet1.Cells[i, 3].Value = AD.OthAuditDtls;
                            sprAuditSec_Sheet1.Cells[i, 4].Text = Conversions.ToString(AD.AckNumOth);
                            i += 1;
                        }

                        else
                        {
                            cboAuditSec.Text = "No";
                        }
                    }
                }

                i = 0;
                // For Audit Report Details Grid
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) == false && Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails) == false)
                {
                    foreach (var AD in ITR3.PartA_GEN2.AuditInfo.AuditReportDetails)
                    {
                        if ((AD.AuditedSection ?? "") != "")
                        {
                            cboAuditAct.Text = "Yes";

                            if ((AD.AuditReportAct ?? "") != "")
                            {
                                if (ITR3.PartA_GEN2.AuditInfo.AuditReportDetails.Count >= sprAuditReport_Sheet1.RowCount - 1)
                                    sprAuditReport_Sheet1.RowCount += 1;
                                sprAuditReport_Sheet1.Cells[i, 0].Value = AD.AuditReportAct;
                                sprAuditReport_Sheet1.Cells[i, 1].Value = AD.AuditedSection;
                                if ((AD.OtherITActFlag ?? "") == "Y")
                                {
                                    sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
                                }

                                else
                                {
                                    sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
                                }

                                if (Information.IsDate(AD.DateOfAudit))
                                {
                                    sprAuditReport_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(AD.DateOfAudit), "dd/MM/yyyy");
                                }

                                sprAuditReport_Sheet1.Cells[i, 4].Value = AD.AuditReportActOthers;
                                if ((AD.OthAuditDtlsOthThanITAct ?? "") == "Y")
                                {
                                    sprAuditReport_Sheet1.Cells[i, 5].Value = "Yes";
                                }

                                else
                                {
                                    sprAuditReport_Sheet1.Cells[i, 5].Value = "No";
                                }
                            }

                            i += 1;
                        }

                        else
                        {
                            cboAuditAct.Text = "No";
                        }
                    }
                }

            }

            i = 0;
            if (!Information.IsNothing(ITR3.PartA_GEN2.NatOfBus))
            {
                // For Nature of business Grid
                foreach (var NB in ITR3.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = NB.Code;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = NB.TradeName1;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = NB.Description;
                    i += 1;
                }
            }

            if (!Information.IsNothing(ITR3.ScheduleGST))
            {
                i = 0;
                foreach (var GST in ITR3.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (i >= sprGST_Sheet1.RowCount - 1)
                        sprGST_Sheet1.RowCount += 1;
                    sprGST_Sheet1.Cells[i, 0].Text = GST.GSTINNo;
                    sprGST_Sheet1.Cells[i, 1].Value = GST.AmtTurnGrossRcptGSTIN;
                    i += 1;
                }
            }
        }
    }
}

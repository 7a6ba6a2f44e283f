using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        public void ImportPartA_GEN2(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            {
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo))
                {
                    // Sec 44AA
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg))
                    {
                        if (ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg == "Y")
                        {
                            cboSec44AAYesNo.Text = "Yes";
                        }
                        else
                        {
                            cboSec44AAYesNo.Text = "No";
                        }
                    }

                    // Income declared u/s
                    if (ITR3.PartA_GEN2.AuditInfo.IncDclrdUs == "Y")
                    {
                        cboIncDclrdUs.Text = "Yes";
                    }
                    else
                    {
                        cboIncDclrdUs.Text = "No";
                    }

                    if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "Upto1CR")
                    {
                        cboTotalSalesExcOneCr.SelectedIndex = 0;
                    }
                    else if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "Upto10CR")
                    {
                        cboTotalSalesExcOneCr.SelectedIndex = 1;

                        // Agr Of Amounts Received
                        if (ITR3.PartA_GEN2.AuditInfo.AgrOFAllAmtsRcvd == "Upto5Per")
                        {
                            cboAgrOFAllAmtsRcvd.Text = "Upto 5 Per";
                        }
                        else
                        {
                            cboAgrOFAllAmtsRcvd.Text = "More Than 5 Per";
                        }

                        // Agr Of Payments Made
                        if (ITR3.PartA_GEN2.AuditInfo.AgrOFAllPayMade == "Upto5Per")
                        {
                            cboAgrOFAllPayMade.Text = "Upto 5 Per";
                        }
                        else
                        {
                            cboAgrOFAllPayMade.Text = "More Than 5 Per";
                        }
                    }
                    else if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "MoreThan10CR")
                    {
                        cboTotalSalesExcOneCr.SelectedIndex = 2;
                    }

                    // Sec 44AB
                    if (ITR3.PartA_GEN2.AuditInfo.LiableSec44ABflg == "Y")
                    {
                        cboSec44ABabYesNo.Text = "Yes";
                    }
                    else
                    {
                        cboSec44ABabYesNo.Text = "No";
                    }

                    // Audit Accountant
                    if (ITR3.PartA_GEN2.AuditInfo.AuditAccountantFlg == "Y")
                    {
                        cboAccountant.Text = "Yes";
                    }
                    else
                    {
                        cboAccountant.Text = "No";
                    }

                    // Audit Report Date
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                    {
                        mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                    }

                    txtAuditorNameProprietorshipFirm.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmName;
                    mskAudFrmPAN.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmPAN;
                    txtAudFrmAadhaar.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                    txtAuditReportAckNo.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AckNum44AB);

                    // Condition for 44AB
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB))
                    {
                        // Sales
                        if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "bi")
                        {
                            chk44ABsales.Checked = true;
                        }
                        else
                        {
                            chk44ABsales.Checked = false;
                        }

                        // bii
                        if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "bii")
                        {
                            if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AD == "Y")
                            {
                                chk44AD.Checked = true;
                            }
                            else
                            {
                                chk44AD.Checked = false;
                            }

                            if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44ADA == "Y")
                            {
                                chk44ADA.Checked = true;
                            }
                            else
                            {
                                chk44ADA.Checked = false;
                            }

                            if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AE == "Y")
                            {
                                chk44AE.Checked = true;
                            }
                            else
                            {
                                chk44AE.Checked = false;
                            }

                            if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44BB == "Y")
                            {
                                chk44BB.Checked = true;
                            }
                            else
                            {
                                chk44BB.Checked = false;
                            }
                        }

                        // 44AB Under other
                        if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "biii")
                        {
                            chk44ABOther.Checked = true;
                        }
                        else
                        {
                            chk44ABOther.Checked = false;
                        }
                    }

                    // Sec 92E
                    chk92E.Checked = ITR3.PartA_GEN2.AuditInfo.LiableSec92Eflg == "Y";
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E))
                    {
                        if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit))
                        {
                            msk92E.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                        }

                        txt92EAckno.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.AckNum92E);
                    }

                    // Audit Section
                    i = 0;
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails))
                    {
                        foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.AuditdetailJSon row in ITR3.PartA_GEN2.AuditInfo.AuditDetails)
                        {
                            if (Operators.CompareString(row.AuditedSection, "", false) != 0)
                            {
                                cboAuditSec.Text = "Yes";
                                if (i >= checked(sprAuditSec_Sheet1.RowCount - 1))
                                {
                                    var withBlock = sprAuditSec_Sheet1;
                                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                                }

                                sprAuditSec_Sheet1.Cells[i, 0].Text = row.AuditedSection;
                                sprAuditSec_Sheet1.Cells[i, 1].Value = row.AuditFlag;
                                if (Information.IsDate(row.DateOfAudit))
                                {
                                    sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(row.DateOfAudit), "dd/MM/yyyy");
                                }

                                sprAuditSec_Sheet1.Cells[i, 3].Value = row.OthAuditDtls;
                                sprAuditSec_Sheet1.Cells[i, 4].Text = Conversions.ToString(row.AckNumOth);
                                i = checked(i + 1);
                            }
                            else
                            {
                                cboAuditSec.Text = "No";
                            }
                        }
                    }

                    // Audit Report
                    i = 0;
                    if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) && !Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails))
                    {
                        foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.AuditReportDetailsJSon row in ITR3.PartA_GEN2.AuditInfo.AuditReportDetails)
                        {
                            if (Operators.CompareString(row.AuditedSection, "", false) != 0)
                            {
                                cboAuditAct.Text = "Yes";
                                if (Operators.CompareString(row.AuditReportAct, "", false) != 0)
                                {
                                    if (i >= checked(sprAuditReport_Sheet1.RowCount - 1))
                                    {
                                        var withBlock = sprAuditReport_Sheet1;
                                        withBlock.RowCount = checked(withBlock.RowCount + 1);
                                    }

                                    sprAuditReport_Sheet1.Cells[i, 0].Value = row.AuditReportAct;
                                    sprAuditReport_Sheet1.Cells[i, 1].Value = row.AuditedSection;
                                    if (Operators.CompareString(row.OtherITActFlag, "Y", false) == 0)
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
                                    }
                                    else
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
                                    }

                                    if (Information.IsDate(row.DateOfAudit))
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(row.DateOfAudit), "dd/MM/yyyy");
                                    }

                                    sprAuditReport_Sheet1.Cells[i, 4].Value = row.AuditReportActOthers;
                                    if (Operators.CompareString(row.OthAuditDtlsOthThanITAct, "Y", false) == 0)
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 5].Value = "Yes";
                                    }
                                    else
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 5].Value = "No";
                                    }
                                }

                                i = checked(i + 1);
                            }
                            else
                            {
                                cboAuditAct.Text = "No";
                            }
                        }
                    }
                }

                // Business Activity
                i = 0;
                if (!Information.IsNothing(ITR3.PartA_GEN2.NatOfBus))
                {
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.NatureofbusinessJSon row in ITR3.PartA_GEN2.NatOfBus.NatureOfBusiness)
                    {
                        if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                        {
                            var withBlock = sprBusinessActivity_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }
                        sprBusinessActivity_Sheet1.Cells[i, 0].Text = row.Code;
                        sprBusinessActivity_Sheet1.Cells[i, 1].Text = row.TradeName1;
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = row.Description;
                        i = checked(i + 1);
                    }
                }

                // GST Turnover
                if (!Information.IsNothing(ITR3.ScheduleGST))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson row in ITR3.ScheduleGST.TurnoverGrsRcptForGSTIN)
                    {
                        if (i >= checked(sprGST_Sheet1.RowCount - 1))
                        {
                            var withBlock = sprGST_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }

                        sprGST_Sheet1.Cells[i, 0].Text = row.GSTINNo;
                        sprGST_Sheet1.Cells[i, 1].Value = row.AmtTurnGrossRcptGSTIN;
                        i = checked(i + 1);
                    }
                }
            }
        }
    }
}

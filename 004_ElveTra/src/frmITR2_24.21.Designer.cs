using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        private void ClearForm()
        {
            spr80GGC_Sheet1.RowCount = 0;
            spr80GGC_Sheet1.RowCount = 1;
            spr80DD_Sheet1.RowCount = 0;
            spr80DD_Sheet1.RowCount = 1;
            spr80U_Sheet1.RowCount = 0;
            spr80U_Sheet1.RowCount = 1;
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;
            sprSTCGBuyer_Sheet1.RowCount = 0;
            sprSTCGBuyer_Sheet1.RowCount = 1;
            sprLTCGBuyer_Sheet1.RowCount = 0;
            sprLTCGBuyer_Sheet1.RowCount = 1;
            sprSTCG1_Sheet1.RowCount = 0;
            sprSTCG1_Sheet1.RowCount = 1;
            sprSTCG2_Sheet1.RowCount = 0;
            sprDeduct8_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 1;
            sprTenantDetails_Sheet1.RowCount = 0;
            sprTenantDetails_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;
            sprLTCGDeduct1_Sheet1.RowCount = 0;
            sprLTCGDeduct1_Sheet1.RowCount = 1;
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";

            foreach (TabPage tabCtrl in TabControl1.TabPages)
            {
                foreach (var ctrl in tabCtrl.Controls)
                {
                    if (ctrl is FarPoint.Win.Spread.FpSpread)
                    {
                        var sprd = (FarPoint.Win.Spread.FpSpread)ctrl;
                        var strRowCount = 0;
                        var strStartCol = 0;
                        switch (((FarPoint.Win.Spread.FpSpread)ctrl).Name ?? "")
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                                {
                                    strStartCol = 1;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                                {
                                    strStartCol = 2;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                                {
                                    strStartCol = 4;
                                    break;
                                }

                            case "sprSchAL":
                                {
                                    strStartCol = 5;
                                    break;
                                }

                            case "sprSchAL17":
                                {
                                    strStartCol = 1;
                                    break;
                                }

                            case "sprSTCGLand":
                            case "sprLTCGLand":
                                {
                                    strRowCount = 2;
                                    strStartCol = 4;
                                    break;
                                }

                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                                {
                                    strStartCol = 1;
                                    break;
                                }

                            case "sprITR2Sch5A":
                                {
                                    sprd.ActiveSheet.Cells[0, 2].Text = "";
                                    sprd.ActiveSheet.Cells[1, 2].Text = "";
                                    strRowCount = 3;
                                    strStartCol = 2;
                                    break;
                                }

                            case "sprSchAMTC":
                                {
                                    strRowCount = 7;
                                    strStartCol = 1;
                                    break;
                                }
                        }
                        if (strRowCount == 0 & strStartCol == 0)
                        {
                            sprd.ActiveSheet.RowCount = 0;
                            sprd.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            var loopTo = (sprd.ActiveSheet.NonEmptyRowCount - 1);
                            for (int i = strRowCount; i <= loopTo; i++)
                            {
                                var loopTo1 = (sprd.ActiveSheet.NonEmptyColumnCount - 1);
                                for (int j = strStartCol; j <= loopTo1; j++)
                                {
                                    if (sprd.ActiveSheet.Cells[i, j].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                        sprd.ActiveSheet.Cells[i, j].Value = false;
                                    if ((sprd.ActiveSheet.Cells[i, j].Formula ?? "") == "")
                                        sprd.ActiveSheet.Cells[i, j].Text = "";
                                }
                            }
                        }
                    }
                }
                object refObj = tabCtrl;
                TPITRMod1.ClearControlText(ref refObj);
            }

            var cellBtn = new FarPoint.Win.Spread.CellType.ButtonCellType();
            cellBtn.Text = "Details";
            sprSTCG_Sheet1.Cells[44, 4].CellType = cellBtn;
            sprSTCG_Sheet1.Cells[44, 4].Value = 0;
            sprSTCG_Sheet1.Cells[51, 4].CellType = cellBtn;
            sprSTCG_Sheet1.Cells[51, 4].Value = 0;
            sprLTCG_Sheet1.Cells[92, 4].CellType = cellBtn;
            sprLTCG_Sheet1.Cells[92, 4].Value = 0;
            sprLTCG_Sheet1.Cells[99, 4].CellType = cellBtn;
            sprLTCG_Sheet1.Cells[99, 4].Value = 0;


            cboCivilCode.SelectedIndex = 1;
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            FillITRDetails("");

            if ((cboReturnType.Text ?? "") == "")
                cboReturnType.SelectedIndex = 0;
        }

        private void ImportFromJson(string strFileName)
        {
            BriteRex.API21.ITR2_24MainJson objJSon = new BriteRex.API21.ITR2_24MainJson();

            objJSon = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR2_24MainJson>(System.IO.File.ReadAllText(strFileName));
            if (Information.IsNothing(objJSon.ITR.ITR2))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-2 Json file.");
                return;
            }
            cboReturnType.SelectedIndexChanged -= new EventHandler(cboReturnType_SelectedIndexChanged);
            ImportPartA_GEN1(ref objJSon);
            ImportPartB_TI_TTI_ESOP(ref objJSon);
            ImportSchedule_Var_TRP_S_HP(ref objJSon);
            ImportScheduleCGFor23(ref objJSon);
            ImportSchedule112A_115AD(ref objJSon);
            ImportScheduleVDA(ref objJSon);
            ImportScheduleOS(ref objJSon);
            ImportScheduleVIA_80D(ref objJSon);
            ImportScheduleCYLA(ref objJSon);
            ImportScheduleBFLA(ref objJSon);
            ImportScheduleCFL(ref objJSon);
            ImportSchedule80G_80GGA(ref objJSon);
            ImportScheduleAMT(ref objJSon);
            ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref objJSon);
            ImportScheduleFA(ref objJSon);
            ImportSchedule5A2014(ref objJSon);
            ImportScheduleFSI_TR(ref objJSon);
            ImportScheduleAL(ref objJSon);
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
            cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
        }


        private void ImportScheduleFSI_TR(ref BriteRex.API21.ITR2_24MainJson objJSon)
        {
            // ScheduleFSI
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFSI))
            {
                short i = 0;
                foreach (var objFSIDtls in objJSon.ITR.ITR2.ScheduleFSI.ScheduleFSIDtls)
                {
                    if (i >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        var withBlock = sprITR2SchdTR_Sheet1;
                        withBlock.RowCount = (withBlock.RowCount + 5);
                    }

                    string strCountryName = objFSIDtls.CountryName;
                    string strCountryCode = objFSIDtls.CountryCodeExcludingIndia;
                    string strTaxIdNo = objFSIDtls.TaxIdentificationNo;
                    if (!Information.IsNothing(objFSIDtls.IncFromSal))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var withBlock1 = sprITR2SchdFSI_Sheet1;
                            withBlock1.RowCount = (withBlock1.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Salary";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objFSIDtls.IncFromSal.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objFSIDtls.IncFromSal.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objFSIDtls.IncFromSal.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFSIDtls.IncFromSal.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objFSIDtls.IncFromSal.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                    if (!Information.IsNothing(objFSIDtls.IncFromHP))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var withBlock2 = sprITR2SchdFSI_Sheet1;
                            withBlock2.RowCount = (withBlock2.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objFSIDtls.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objFSIDtls.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objFSIDtls.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFSIDtls.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objFSIDtls.IncFromHP.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                    if (!Information.IsNothing(objFSIDtls.IncCapGain))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var withBlock3 = sprITR2SchdFSI_Sheet1;
                            withBlock3.RowCount = (withBlock3.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objFSIDtls.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objFSIDtls.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objFSIDtls.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFSIDtls.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objFSIDtls.IncCapGain.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                    if (!Information.IsNothing(objFSIDtls.IncOthSrc))
                    {
                        if (i >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            var withBlock4 = sprITR2SchdFSI_Sheet1;
                            withBlock4.RowCount = (withBlock4.RowCount + 1);
                        }
                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(objFSIDtls.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objFSIDtls.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objFSIDtls.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objFSIDtls.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = objFSIDtls.IncOthSrc.DTAAReliefUs90or90A;
                        i = (short)(i + 1);
                    }
                }
            }
            // TR1
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1))
            {
                short i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR))
                {
                    foreach (var objFSIDtls in objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR)
                    {
                        if (i >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            var withBlock5 = sprITR2SchdTR_Sheet1;
                            withBlock5.RowCount = (withBlock5.RowCount + 1);
                        }
                        sprITR2SchdTR_Sheet1.Cells[i, 0].Text = objFSIDtls.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[i, 1].Text = objFSIDtls.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 2].Text = objFSIDtls.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[i, 3].Text = Conversions.ToString(objFSIDtls.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[i, 4].Text = Conversions.ToString(objFSIDtls.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[i, 5].Text = objFSIDtls.ReliefClaimedUsSection;
                        i = (short)(i + 1);
                    }
                }
                txtTotTaxOnFSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                cboTR.Text = objJSon.ITR.ITR2.ScheduleTR1.TaxPaidOutsideIndFlg;
                txtTotalTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.AmtTaxRefunded);
                txtTaxReliefAY.Text = objJSon.ITR.ITR2.ScheduleTR1.AssmtYrTaxRelief;
            }
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0));
        }
    }
}

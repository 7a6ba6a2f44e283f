using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        public void ImportFromJson(string FileName)
        {
            var ITRJson = new ITR3U_25MainJson();
            ITRJson = JsonConvert.DeserializeObject<ITR3U_25MainJson>(File.ReadAllText(FileName));

            if (ITRJson.ITR.ITR3 is null)
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-3 Json file.");
                return;
            }

            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;

            ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3;

            ITR3 = ITRJson.ITR.ITR3;
            ImportPartA_GEN1(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPartA_GEN2(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPartA_BS(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPartA_PL(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPartA_OI(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPARTA_QD(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleS(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleHP(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImortITR3ScheduleBP(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleDPM(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleDOA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleDEP_DCG(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleICDS(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportITR4ScheduleUD(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule10AA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            if (!(ITRJson.ITR.ITR3.ScheduleCGFor23 is null))
            {
                ITR3 = ITRJson.ITR.ITR3;
                ImportScheduleCGFor23(ref ITR3);
                ITRJson.ITR.ITR3 = ITR3;
            }
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule112A(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleVDA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            if (!(ITRJson.ITR.ITR3.ScheduleOS is null))
            {
                ITR3 = ITRJson.ITR.ITR3;
                ImportScheduleOS(ref ITR3);
                ITRJson.ITR.ITR3 = ITR3;
            }
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleCYLA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleBFLA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleCFL(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleVIA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule80G(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule80GGA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            Import80DD_80U_80GGC(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule80D(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule80RA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportSchedule80IA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleAMT(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleSI_SPI(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportTPSA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleFSI_TR_ESR_Schedule5A2014(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleFA(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleAL(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportPartB_TI_TTI(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleTDS(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportVerification(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportITRU(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;
            ITR3 = ITRJson.ITR.ITR3;
            ImportScheduleHRA_80C_80D_80E(ref ITR3);
            ITRJson.ITR.ITR3 = ITR3;

            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
            sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSch10AA), 0, 0));
            sprSchIFPartenerDetail_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSchIFPartenerDetail), 0, 0));
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));

            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
        }

        private void ImportScheduleFSI_TR_ESR_Schedule5A2014(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short i;
            string CountryName;
            string CountryCode;
            string TaxPayerID;

            if (!(ITR3.ScheduleFSI is null))
            {
                i = 0;
                foreach (var dtl in ITR3.ScheduleFSI.ScheduleFSIDtls)
                {
                    if (i >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        SheetView obj = sprITR2SchdTR_Sheet1;
                        obj.RowCount = checked(obj.RowCount + 5);
                    }

                    CountryName = dtl.CountryName;
                    CountryCode = dtl.CountryCodeExcludingIndia;
                    TaxPayerID = dtl.TaxIdentificationNo;
                    if (!(dtl.IncFromSal is null))
                    {
                        if (i >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            SheetView obj2 = sprITR2SchdFSI_Sheet1;
                            obj2.RowCount = checked(obj2.RowCount + 1);
                        }

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxPayerID;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Salary";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(dtl.IncFromSal.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(dtl.IncFromSal.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(dtl.IncFromSal.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(dtl.IncFromSal.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtl.IncFromSal.DTAAReliefUs90or90A;
                        i = checked((short)(i + 1));
                    }

                    if (!(dtl.IncFromHP is null))
                    {
                        if (i >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            SheetView obj3 = sprITR2SchdFSI_Sheet1;
                            obj3.RowCount = checked(obj3.RowCount + 1);
                        }

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxPayerID;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(dtl.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(dtl.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(dtl.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(dtl.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtl.IncFromHP.DTAAReliefUs90or90A;
                        i = checked((short)(i + 1));
                    }

                    if (!(dtl.IncCapGain is null))
                    {
                        if (i >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            SheetView obj4 = sprITR2SchdFSI_Sheet1;
                            obj4.RowCount = checked(obj4.RowCount + 1);
                        }

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxPayerID;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(dtl.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(dtl.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(dtl.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(dtl.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtl.IncCapGain.DTAAReliefUs90or90A;
                        i = checked((short)(i + 1));
                    }

                    if (!(dtl.IncOthSrc is null))
                    {
                        if (i >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            SheetView obj5 = sprITR2SchdFSI_Sheet1;
                            obj5.RowCount = checked(obj5.RowCount + 1);
                        }

                        sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = TaxPayerID;
                        sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(dtl.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(dtl.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(dtl.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(dtl.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dtl.IncOthSrc.DTAAReliefUs90or90A;
                        i = checked((short)(i + 1));
                    }
                }
            }

            if (!(ITR3.ScheduleTR1 is null))
            {
                if (!(ITR3.ScheduleTR1.ScheduleTR is null))
                {
                    short j;

                    j = 0;
                    foreach (var TR in ITR3.ScheduleTR1.ScheduleTR)
                    {
                        if (j >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            SheetView obj6 = sprITR2SchdTR_Sheet1;
                            obj6.RowCount = checked(obj6.RowCount + 1);
                        }

                        sprITR2SchdTR_Sheet1.Cells[j, 0].Text = TR.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[j, 1].Text = TR.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[j, 2].Text = TR.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[j, 3].Text = Conversions.ToString(TR.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[j, 4].Text = Conversions.ToString(TR.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[j, 5].Text = TR.ReliefClaimedUsSection;
                        j = checked((short)(j + 1));
                    }
                }

                txtTotTaxOnFSI.Text = Conversions.ToString(ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                cboTR.Text = ITR3.ScheduleTR1.TaxPaidOutsideIndFlg;
                txtTotalTaxRefund.Text = Conversions.ToString(ITR3.ScheduleTR1.AmtTaxRefunded);
                txtTaxReliefAY.Text = ITR3.ScheduleTR1.AssmtYrTaxRelief;
            }
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));

            if (!(ITR3.ScheduleESR is null))
            {
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }

            if (!(ITR3.Schedule5A2014 is null))
            {
                cboSch5A.Text = "Yes";
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = ITR3.Schedule5A2014.NameOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = ITR3.Schedule5A2014.PANOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = ITR3.Schedule5A2014.AadhaarOfSpouse;
                if (!(ITR3.Schedule5A2014.HPHeadIncome is null))
                {
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }

                if (!(ITR3.Schedule5A2014.BusHeadIncome is null))
                {
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse);
                }

                if (!(ITR3.Schedule5A2014.CapGainHeadIncome is null))
                {
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }

                if (!(ITR3.Schedule5A2014.OtherSourcesHeadIncome is null))
                {
                    sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }

                sprITR2Sch5A_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                sprITR2Sch5A_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
            }
        }
    }
}

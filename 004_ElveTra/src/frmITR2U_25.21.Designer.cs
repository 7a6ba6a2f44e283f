using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            {
                short rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule112A is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock = objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls[andInumi];
                                if (rowCtr >= sprCG112A_Sheet1.RowCount)
                                {
                                    var withBlock1 = sprCG112A_Sheet1;
                                    withBlock1.RowCount += 1;
                                }

                                sprCG112A_Sheet1.Cells[rowCtr, 0].Value = withBlock.ShareOnOrBefore;
                                sprCG112A_Sheet1.Cells[rowCtr, 1].Value = withBlock.ShareTransferredOnOrBefore;
                                sprCG112A_Sheet1.Cells[rowCtr, 2].Text = withBlock.ISINCode;
                                sprCG112A_Sheet1.Cells[rowCtr, 3].Text = withBlock.ShareUnitName;
                                sprCG112A_Sheet1.Cells[rowCtr, 4].Value = withBlock.NumSharesUnits;
                                sprCG112A_Sheet1.Cells[rowCtr, 5].Value = withBlock.SalePricePerShareUnit;
                                sprCG112A_Sheet1.Cells[rowCtr, 6].Value = withBlock.TotSaleValue;
                                sprCG112A_Sheet1.Cells[rowCtr, 7].Value = withBlock.CostAcqWithoutIndx;
                                sprCG112A_Sheet1.Cells[rowCtr, 8].Value = withBlock.AcquisitionCost;
                                sprCG112A_Sheet1.Cells[rowCtr, 9].Value = withBlock.LTCGBeforelowerB1B2;
                                sprCG112A_Sheet1.Cells[rowCtr, 10].Value = withBlock.FairMktValuePerShareunit;
                                sprCG112A_Sheet1.Cells[rowCtr, 11].Value = withBlock.TotFairMktValueCapAst;
                                sprCG112A_Sheet1.Cells[rowCtr, 12].Value = withBlock.ExpExclCnctTransfer;
                                sprCG112A_Sheet1.Cells[rowCtr, 13].Value = withBlock.TotalDeductions;
                                sprCG112A_Sheet1.Cells[rowCtr, 14].Value = withBlock.Balance;
                                rowCtr = (short)(rowCtr + 1);
                            }
                        }
                    }

                    sprCG112A_Change(null, null);
                }
            }

            {
                short rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule115AD is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock2 = objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls[andInumi];
                                if (rowCtr >= sprCG115AD_Sheet1.RowCount)
                                {
                                    var withBlock3 = sprCG115AD_Sheet1;
                                    withBlock3.RowCount += 1;
                                }

                                sprCG115AD_Sheet1.Cells[rowCtr, 0].Value = withBlock2.ShareOnOrBefore;
                                sprCG115AD_Sheet1.Cells[rowCtr, 1].Value = withBlock2.ShareTransferredOnOrBefore;
                                sprCG115AD_Sheet1.Cells[rowCtr, 2].Text = withBlock2.ISINCode;
                                sprCG115AD_Sheet1.Cells[rowCtr, 3].Text = withBlock2.ShareUnitName;
                                sprCG115AD_Sheet1.Cells[rowCtr, 4].Value = withBlock2.NumSharesUnits;
                                sprCG115AD_Sheet1.Cells[rowCtr, 5].Value = withBlock2.SalePricePerShareUnit;
                                sprCG115AD_Sheet1.Cells[rowCtr, 6].Value = withBlock2.TotSaleValue;
                                sprCG115AD_Sheet1.Cells[rowCtr, 7].Value = withBlock2.CostAcqWithoutIndx;
                                sprCG115AD_Sheet1.Cells[rowCtr, 8].Value = withBlock2.AcquisitionCost;
                                sprCG115AD_Sheet1.Cells[rowCtr, 9].Value = withBlock2.LTCGBeforelowerB1B2;
                                sprCG115AD_Sheet1.Cells[rowCtr, 10].Value = withBlock2.FairMktValuePerShareunit;
                                sprCG115AD_Sheet1.Cells[rowCtr, 11].Value = withBlock2.TotFairMktValueCapAst;
                                sprCG115AD_Sheet1.Cells[rowCtr, 12].Value = withBlock2.ExpExclCnctTransfer;
                                sprCG115AD_Sheet1.Cells[rowCtr, 13].Value = withBlock2.TotalDeductions;
                                sprCG115AD_Sheet1.Cells[rowCtr, 14].Value = withBlock2.Balance;
                                rowCtr = (short)(rowCtr + 1);
                            }
                        }
                    }

                    sprCG115AD_Change(null, null);
                }
            }
        }

        private void ImportScheduleHRA_80C_80D_80E(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            if (objJSon.ITR.ITR2.ScheduleS is null == false)
            {
                {
                    var withBlock = objJSon.ITR.ITR2.ScheduleS.Section10_13A;
                    if (withBlock is null == false)
                    {
                        sprHRACalculation_Sheet1.Cells[0, 1].Value = withBlock.Placeofwork;
                        sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(withBlock.ActlHRARecv);
                        sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(withBlock.ActlRentPaid);
                        sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(withBlock.DtlsSalUsSec171);
                        sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(withBlock.ActlRentPaid10Per);
                        sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(withBlock.Sal40Or50Per);
                        sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(withBlock.EligbleExmpAllwncUs13A);
                    }
                }
            }

            {
                int rowCtr = 0;
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
                {
                    int andInumi = 0;
                    for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Count - 1; andInumi++)
                    {
                        {
                            var withBlock1 = objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls[andInumi];
                            if (rowCtr >= spr80DHealthIns1a_Sheet1.RowCount - 1)
                            {
                                var withBlock2 = spr80DHealthIns1a_Sheet1;
                                withBlock2.RowCount += 1;
                            }

                            spr80DHealthIns1a_Sheet1.Cells[rowCtr, 0].Text = withBlock1.InsurerName;
                            spr80DHealthIns1a_Sheet1.Cells[rowCtr, 1].Text = withBlock1.PolicyNo;
                            spr80DHealthIns1a_Sheet1.Cells[rowCtr, 2].Text = Conversions.ToString(withBlock1.HealthInsAmt);
                            rowCtr = rowCtr + 1;
                        }
                    }

                    txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
                }
            }

            {
                int rowCtr = 0;
                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
                {
                    int andInumi = 0;
                    for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Count - 1; andInumi++)
                    {
                        {
                            var withBlock3 = objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls[andInumi];
                            if (rowCtr >= spr80DHealthIns1b_Sheet1.RowCount - 1)
                            {
                                var withBlock4 = spr80DHealthIns1b_Sheet1;
                                withBlock4.RowCount += 1;
                            }

                            spr80DHealthIns1b_Sheet1.Cells[rowCtr, 0].Text = withBlock3.InsurerName;
                            spr80DHealthIns1b_Sheet1.Cells[rowCtr, 1].Text = withBlock3.PolicyNo;
                            spr80DHealthIns1b_Sheet1.Cells[rowCtr, 2].Text = Conversions.ToString(withBlock3.HealthInsAmt);
                            rowCtr = rowCtr + 1;
                        }
                    }

                    txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
                }
            }

            {
                int rowCtr = 0;
                if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
                {
                    int andInumi = 0;
                    for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Count - 1; andInumi++)
                    {
                        {
                            var withBlock5 = objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls[andInumi];
                            if (rowCtr >= spr80DHealthIns2a_Sheet1.RowCount - 1)
                            {
                                var withBlock6 = spr80DHealthIns2a_Sheet1;
                                withBlock6.RowCount += 1;
                            }

                            spr80DHealthIns2a_Sheet1.Cells[rowCtr, 0].Text = withBlock5.InsurerName;
                            spr80DHealthIns2a_Sheet1.Cells[rowCtr, 1].Text = withBlock5.PolicyNo;
                            spr80DHealthIns2a_Sheet1.Cells[rowCtr, 2].Text = Conversions.ToString(withBlock5.HealthInsAmt);
                            rowCtr = rowCtr + 1;
                        }
                    }

                    txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
                }
            }

            {
                int rowCtr = 0;
                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    int andInumi = 0;
                    for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Count - 1; andInumi++)
                    {
                        {
                            var withBlock7 = objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls[andInumi];
                            if (rowCtr >= spr80DHealthIns2b_Sheet1.RowCount - 1)
                            {
                                var withBlock8 = spr80DHealthIns2b_Sheet1;
                                withBlock8.RowCount += 1;
                            }

                            spr80DHealthIns2b_Sheet1.Cells[rowCtr, 0].Text = withBlock7.InsurerName;
                            spr80DHealthIns2b_Sheet1.Cells[rowCtr, 1].Text = withBlock7.PolicyNo;
                            spr80DHealthIns2b_Sheet1.Cells[rowCtr, 2].Text = Conversions.ToString(withBlock7.HealthInsAmt);
                            rowCtr = rowCtr + 1;
                        }
                    }

                    txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
                }
            }

            {
                int rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule80E is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock9 = objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls[andInumi];
                                if (rowCtr >= sprInt80E_Sheet1.RowCount - 1)
                                {
                                    var withBlock10 = sprInt80E_Sheet1;
                                    withBlock10.RowCount += 1;
                                }

                                sprInt80E_Sheet1.Cells[rowCtr, 0].Value = withBlock9.LoanTknFrom;
                                sprInt80E_Sheet1.Cells[rowCtr, 1].Text = withBlock9.BankOrInstnName;
                                sprInt80E_Sheet1.Cells[rowCtr, 2].Text = withBlock9.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(withBlock9.DateofLoan))
                                {
                                    sprInt80E_Sheet1.Cells[rowCtr, 3].Text = Strings.Format(Conversions.ToDate(withBlock9.DateofLoan), "dd/MM/yyyy");
                                }

                                sprInt80E_Sheet1.Cells[rowCtr, 4].Text = Conversions.ToString(withBlock9.TotalLoanAmt);
                                sprInt80E_Sheet1.Cells[rowCtr, 5].Text = Conversions.ToString(withBlock9.LoanOutstndngAmt);
                                sprInt80E_Sheet1.Cells[rowCtr, 6].Text = Conversions.ToString(withBlock9.Interest80E);
                                rowCtr = rowCtr + 1;
                            }
                        }

                        sprInt80E_Change(null, null);
                    }
                }
            }

            {
                int rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule80EE is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock11 = objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls[andInumi];
                                if (rowCtr >= sprInt80EE_Sheet1.RowCount - 1)
                                {
                                    var withBlock12 = sprInt80EE_Sheet1;
                                    withBlock12.RowCount += 1;
                                }

                                sprInt80EE_Sheet1.Cells[rowCtr, 0].Value = withBlock11.LoanTknFrom;
                                sprInt80EE_Sheet1.Cells[rowCtr, 1].Text = withBlock11.BankOrInstnName;
                                sprInt80EE_Sheet1.Cells[rowCtr, 2].Text = withBlock11.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(withBlock11.DateofLoan))
                                {
                                    sprInt80EE_Sheet1.Cells[rowCtr, 3].Text = Strings.Format(Conversions.ToDate(withBlock11.DateofLoan), "dd/MM/yyyy");
                                }

                                sprInt80EE_Sheet1.Cells[rowCtr, 4].Text = Conversions.ToString(withBlock11.TotalLoanAmt);
                                sprInt80EE_Sheet1.Cells[rowCtr, 5].Text = Conversions.ToString(withBlock11.LoanOutstndngAmt);
                                sprInt80EE_Sheet1.Cells[rowCtr, 6].Text = Conversions.ToString(withBlock11.Interest80EE);
                                rowCtr = rowCtr + 1;
                            }
                        }

                        sprInt80EE_Change(null, null);
                    }
                }
            }

            {
                int rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule80EEA is null == false)
                {
                    txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.Schedule80EEA.PropStmpDtyVal));
                    if (objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock13 = objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls[andInumi];
                                if (rowCtr >= sprInt80EEA_Sheet1.RowCount - 1)
                                {
                                    var withBlock14 = sprInt80EEA_Sheet1;
                                    withBlock14.RowCount += 1;
                                }

                                sprInt80EEA_Sheet1.Cells[rowCtr, 0].Value = withBlock13.LoanTknFrom;
                                sprInt80EEA_Sheet1.Cells[rowCtr, 1].Text = withBlock13.BankOrInstnName;
                                sprInt80EEA_Sheet1.Cells[rowCtr, 2].Text = withBlock13.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(withBlock13.DateofLoan))
                                {
                                    sprInt80EEA_Sheet1.Cells[rowCtr, 3].Text = Strings.Format(Conversions.ToDate(withBlock13.DateofLoan), "dd/MM/yyyy");
                                }

                                sprInt80EEA_Sheet1.Cells[rowCtr, 4].Text = Conversions.ToString(withBlock13.TotalLoanAmt);
                                sprInt80EEA_Sheet1.Cells[rowCtr, 5].Text = Conversions.ToString(withBlock13.LoanOutstndngAmt);
                                sprInt80EEA_Sheet1.Cells[rowCtr, 6].Text = Conversions.ToString(withBlock13.Interest80EEA);
                                rowCtr = rowCtr + 1;
                            }
                        }

                        sprInt80EEA_Change(null, null);
                    }
                }
            }

            {
                int rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule80EEB is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock15 = objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls[andInumi];
                                if (rowCtr >= sprInt80EEB_Sheet1.RowCount - 1)
                                {
                                    var withBlock16 = sprInt80EEB_Sheet1;
                                    withBlock16.RowCount += 1;
                                }

                                sprInt80EEB_Sheet1.Cells[rowCtr, 0].Value = withBlock15.LoanTknFrom;
                                sprInt80EEB_Sheet1.Cells[rowCtr, 1].Text = withBlock15.BankOrInstnName;
                                sprInt80EEB_Sheet1.Cells[rowCtr, 2].Text = withBlock15.LoanAccNoOfBankOrInstnRefNo;
                                if (Information.IsDate(withBlock15.DateofLoan))
                                {
                                    sprInt80EEB_Sheet1.Cells[rowCtr, 3].Text = Strings.Format(Conversions.ToDate(withBlock15.DateofLoan), "dd/MM/yyyy");
                                }

                                sprInt80EEB_Sheet1.Cells[rowCtr, 4].Text = Conversions.ToString(withBlock15.TotalLoanAmt);
                                sprInt80EEB_Sheet1.Cells[rowCtr, 5].Text = Conversions.ToString(withBlock15.LoanOutstndngAmt);
                                sprInt80EEB_Sheet1.Cells[rowCtr, 6].Text = Conversions.ToString(withBlock15.Interest80EEB);
                                sprInt80EEB_Sheet1.Cells[rowCtr, 7].Text = withBlock15.VehicleRegNo;
                                rowCtr = rowCtr + 1;
                            }
                        }

                        sprInt80EEB_Change(null, null);
                    }
                }
            }

            {
                int rowCtr = 0;
                if (objJSon.ITR.ITR2.Schedule80C is null == false)
                {
                    if (objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock17 = objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls[andInumi];
                                if (rowCtr >= spr80CDetails_Sheet1.RowCount - 1)
                                {
                                    var withBlock18 = spr80CDetails_Sheet1;
                                    withBlock18.RowCount += 1;
                                }

                                spr80CDetails_Sheet1.Cells[rowCtr, 0].Text = Conversions.ToString(withBlock17.Amount);
                                spr80CDetails_Sheet1.Cells[rowCtr, 1].Text = withBlock17.IdentificationNo;
                                rowCtr = rowCtr + 1;
                            }
                        }

                        spr80CDetails_Change(null, null);
                    }
                }
            }
        }

        private void ImportScheduleVDA(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            {
                short rowCtr = 0;
                if (objJSon.ITR.ITR2.ScheduleVDA is null == false)
                {
                    if (objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls is null == false)
                    {
                        int andInumi = 0;
                        for (andInumi = 0; andInumi <= objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls.Count - 1; andInumi++)
                        {
                            {
                                var withBlock = objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls[andInumi];
                                if (rowCtr >= sprVDA_Sheet1.RowCount)
                                {
                                    var withBlock1 = sprVDA_Sheet1;
                                    withBlock1.RowCount += 1;
                                }

                                if (Information.IsDate(withBlock.DateofAcquisition))
                                {
                                    sprVDA_Sheet1.Cells[rowCtr, 0].Text = Strings.Format(Conversions.ToDate(withBlock.DateofAcquisition), "dd/MM/yyyy");
                                }

                                if (Information.IsDate(withBlock.DateofTransfer))
                                {
                                    sprVDA_Sheet1.Cells[rowCtr, 1].Text = Strings.Format(Conversions.ToDate(withBlock.DateofTransfer), "dd/MM/yyyy");
                                }

                                if (Operators.CompareString(withBlock.HeadUndIncTaxed, "CG", false) == 0)
                                {
                                    sprVDA_Sheet1.Cells[rowCtr, 2].Text = "CG:Capital Gain";
                                }

                                sprVDA_Sheet1.Cells[rowCtr, 3].Value = withBlock.AcquisitionCost;
                                sprVDA_Sheet1.Cells[rowCtr, 4].Value = withBlock.ConsidReceived;
                                sprVDA_Sheet1.Cells[rowCtr, 5].Value = withBlock.IncomeFromVDA;
                                rowCtr = (short)(rowCtr + 1);
                            }
                        }

                        txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleVDA.TotIncCapGain);
                    }
                }
            }

            sprVDA_Change(null, null);
        }
    }
}

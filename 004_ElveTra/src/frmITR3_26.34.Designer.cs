namespace ElveTra
{
	public partial class frmITR3_26 : global::System.Windows.Forms.Form
	{

        #region Helpers

        private void ImportScheduleHRA_80C_80D_80E(ref global::BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Schedule 80D Health Insurance
            int rowIndex = 0;
            if (global::Microsoft.VisualBasic.Conversion.Val(txtHealthInsPremSlfFam.Text) > 0.0)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson InsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                {
                    if (rowIndex >= spr80DHealthIns1a_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns1a_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns1a_Sheet1.Cells[rowIndex, 0].Text = InsDtls.InsurerName;
                    spr80DHealthIns1a_Sheet1.Cells[rowIndex, 1].Text = InsDtls.PolicyNo;
                    spr80DHealthIns1a_Sheet1.Cells[rowIndex, 2].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(InsDtls.HealthInsAmt);
                    rowIndex = checked(rowIndex + 1);
                }
                txtHealthInsPremSlfFam.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
            }
            rowIndex = 0;
            if (global::Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0.0)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson InsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (rowIndex >= spr80DHealthIns1b_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns1b_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns1b_Sheet1.Cells[rowIndex, 0].Text = InsDtls.InsurerName;
                    spr80DHealthIns1b_Sheet1.Cells[rowIndex, 1].Text = InsDtls.PolicyNo;
                    spr80DHealthIns1b_Sheet1.Cells[rowIndex, 2].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(InsDtls.HealthInsAmt);
                    rowIndex = checked(rowIndex + 1);
                }
                txtHlthInsPremSlfFamSrCtzn.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
            }
            rowIndex = 0;
            if (global::Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParents.Text) > 0.0)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson InsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                {
                    if (rowIndex >= spr80DHealthIns2a_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns2a_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns2a_Sheet1.Cells[rowIndex, 0].Text = InsDtls.InsurerName;
                    spr80DHealthIns2a_Sheet1.Cells[rowIndex, 1].Text = InsDtls.PolicyNo;
                    spr80DHealthIns2a_Sheet1.Cells[rowIndex, 2].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(InsDtls.HealthInsAmt);
                    rowIndex = checked(rowIndex + 1);
                }
                txtHlthInsPremParents.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
            }
            rowIndex = 0;
            if (global::Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0.0)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson InsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (rowIndex >= spr80DHealthIns2b_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns2b_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns2b_Sheet1.Cells[rowIndex, 0].Text = InsDtls.InsurerName;
                    spr80DHealthIns2b_Sheet1.Cells[rowIndex, 1].Text = InsDtls.PolicyNo;
                    spr80DHealthIns2b_Sheet1.Cells[rowIndex, 2].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(InsDtls.HealthInsAmt);
                    rowIndex = checked(rowIndex + 1);
                }
                txtHlthInsPremParentsSrCtzn.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
            }

            // Schedule 80E
            rowIndex = 0;
            if (ITR3.Schedule80E != null && ITR3.Schedule80E.Schedule80EDtls != null)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson Schedule80EDtls in ITR3.Schedule80E.Schedule80EDtls)
                {
                    if (rowIndex >= sprInt80E_Sheet1.RowCount - 1)
                    {
                        sprInt80E_Sheet1.RowCount += 1;
                    }
                    sprInt80E_Sheet1.Cells[rowIndex, 0].Value = Schedule80EDtls.LoanTknFrom;
                    sprInt80E_Sheet1.Cells[rowIndex, 1].Text = Schedule80EDtls.BankOrInstnName;
                    sprInt80E_Sheet1.Cells[rowIndex, 2].Text = Schedule80EDtls.LoanAccNoOfBankOrInstnRefNo;
                    if (global::Microsoft.VisualBasic.Information.IsDate(Schedule80EDtls.DateofLoan))
                    {
                        sprInt80E_Sheet1.Cells[rowIndex, 3].Text = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(Schedule80EDtls.DateofLoan), "dd/MM/yyyy");
                    }
                    sprInt80E_Sheet1.Cells[rowIndex, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EDtls.TotalLoanAmt);
                    sprInt80E_Sheet1.Cells[rowIndex, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EDtls.LoanOutstndngAmt);
                    sprInt80E_Sheet1.Cells[rowIndex, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EDtls.Interest80E);
                    rowIndex = checked(rowIndex + 1);
                }
                sprInt80E_Change(null, null);
            }

            // Schedule 80EE
            rowIndex = 0;
            if (ITR3.Schedule80EE != null && ITR3.Schedule80EE.Schedule80EEDtls != null)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson Schedule80EEDtls in ITR3.Schedule80EE.Schedule80EEDtls)
                {
                    if (rowIndex >= sprInt80EE_Sheet1.RowCount - 1)
                    {
                        sprInt80EE_Sheet1.RowCount += 1;
                    }
                    sprInt80EE_Sheet1.Cells[rowIndex, 0].Value = Schedule80EEDtls.LoanTknFrom;
                    sprInt80EE_Sheet1.Cells[rowIndex, 1].Text = Schedule80EEDtls.BankOrInstnName;
                    sprInt80EE_Sheet1.Cells[rowIndex, 2].Text = Schedule80EEDtls.LoanAccNoOfBankOrInstnRefNo;
                    if (global::Microsoft.VisualBasic.Information.IsDate(Schedule80EEDtls.DateofLoan))
                    {
                        sprInt80EE_Sheet1.Cells[rowIndex, 3].Text = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(Schedule80EEDtls.DateofLoan), "dd/MM/yyyy");
                    }
                    sprInt80EE_Sheet1.Cells[rowIndex, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEDtls.TotalLoanAmt);
                    sprInt80EE_Sheet1.Cells[rowIndex, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEDtls.LoanOutstndngAmt);
                    sprInt80EE_Sheet1.Cells[rowIndex, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEDtls.Interest80EE);
                    rowIndex = checked(rowIndex + 1);
                }
                sprInt80EE_Change(null, null);
            }

            // Schedule 80EEA
            rowIndex = 0;
            if (ITR3.Schedule80EEA != null)
            {
                txt80EEAStampValue.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(ITR3.Schedule80EEA.PropStmpDtyVal));
                if (ITR3.Schedule80EEA.Schedule80EEADtls != null)
                {
                    foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson Schedule80EEADtls in ITR3.Schedule80EEA.Schedule80EEADtls)
                    {
                        if (rowIndex >= sprInt80EEA_Sheet1.RowCount - 1)
                        {
                            sprInt80EEA_Sheet1.RowCount += 1;
                        }
                        sprInt80EEA_Sheet1.Cells[rowIndex, 0].Value = Schedule80EEADtls.LoanTknFrom;
                        sprInt80EEA_Sheet1.Cells[rowIndex, 1].Text = Schedule80EEADtls.BankOrInstnName;
                        sprInt80EEA_Sheet1.Cells[rowIndex, 2].Text = Schedule80EEADtls.LoanAccNoOfBankOrInstnRefNo;
                        if (global::Microsoft.VisualBasic.Information.IsDate(Schedule80EEADtls.DateofLoan))
                        {
                            sprInt80EEA_Sheet1.Cells[rowIndex, 3].Text = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(Schedule80EEADtls.DateofLoan), "dd/MM/yyyy");
                        }
                        sprInt80EEA_Sheet1.Cells[rowIndex, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEADtls.TotalLoanAmt);
                        sprInt80EEA_Sheet1.Cells[rowIndex, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEADtls.LoanOutstndngAmt);
                        sprInt80EEA_Sheet1.Cells[rowIndex, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEADtls.Interest80EEA);
                        rowIndex = checked(rowIndex + 1);
                    }
                    sprInt80EEA_Change(null, null);
                }
            }

            // Schedule 80EEB
            rowIndex = 0;
            if (ITR3.Schedule80EEB != null && ITR3.Schedule80EEB.Schedule80EEBDtls != null)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson Schedule80EEBDtls in ITR3.Schedule80EEB.Schedule80EEBDtls)
                {
                    if (rowIndex >= sprInt80EEB_Sheet1.RowCount - 1)
                    {
                        sprInt80EEB_Sheet1.RowCount += 1;
                    }
                    sprInt80EEB_Sheet1.Cells[rowIndex, 0].Value = Schedule80EEBDtls.LoanTknFrom;
                    sprInt80EEB_Sheet1.Cells[rowIndex, 1].Text = Schedule80EEBDtls.BankOrInstnName;
                    sprInt80EEB_Sheet1.Cells[rowIndex, 2].Text = Schedule80EEBDtls.LoanAccNoOfBankOrInstnRefNo;
                    if (global::Microsoft.VisualBasic.Information.IsDate(Schedule80EEBDtls.DateofLoan))
                    {
                        sprInt80EEB_Sheet1.Cells[rowIndex, 3].Text = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(Schedule80EEBDtls.DateofLoan), "dd/MM/yyyy");
                    }
                    sprInt80EEB_Sheet1.Cells[rowIndex, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEBDtls.TotalLoanAmt);
                    sprInt80EEB_Sheet1.Cells[rowIndex, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEBDtls.LoanOutstndngAmt);
                    sprInt80EEB_Sheet1.Cells[rowIndex, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80EEBDtls.Interest80EEB);
                    sprInt80EEB_Sheet1.Cells[rowIndex, 7].Text = Schedule80EEBDtls.VehicleRegNo;
                    rowIndex = checked(rowIndex + 1);
                }
                sprInt80EEB_Change(null, null);
            }

            // Schedule 80C
            rowIndex = 0;
            if (ITR3.Schedule80C != null && ITR3.Schedule80C.Schedule80CDtls != null)
            {
                foreach (global::BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson Schedule80CDtls in ITR3.Schedule80C.Schedule80CDtls)
                {
                    if (rowIndex >= spr80CDetails_Sheet1.RowCount - 1)
                    {
                        spr80CDetails_Sheet1.RowCount += 1;
                    }
                    spr80CDetails_Sheet1.Cells[rowIndex, 0].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Schedule80CDtls.Amount);
                    spr80CDetails_Sheet1.Cells[rowIndex, 1].Text = Schedule80CDtls.IdentificationNo;
                    rowIndex = checked(rowIndex + 1);
                }
                spr80CDetails_Change(null, null);
            }

            if (ITR3.ScheduleS != null && ITR3.ScheduleS.Section10_13A != null)
            {
                sprHRACalculation_Sheet1.Cells[0, 1].Value = ITR3.ScheduleS.Section10_13A.Placeofwork;
                sprHRACalculation_Sheet1.Cells[1, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlHRARecv);
                sprHRACalculation_Sheet1.Cells[2, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid);
                sprHRACalculation_Sheet1.Cells[3, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171);
                sprHRACalculation_Sheet1.Cells[6, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per);
                sprHRACalculation_Sheet1.Cells[7, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.Sal40Or50Per);
                sprHRACalculation_Sheet1.Cells[8, 1].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A);
            }
        }
        #endregion
        private void txtDividendOthThan22e_TextChanged(object sender, global::System.EventArgs e)
        {
            txtDividendsIncome.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDividendOthThan22e.Text) + global::Microsoft.VisualBasic.Conversion.Val(txtDividend22e.Text) + global::Microsoft.VisualBasic.Conversion.Val(txtDividend22f.Text));
        }

        private void sprBankForeign_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBankForeign_Sheet1.RowCount += 1;
            }
        }

        private void sprclauseiv7provisio139iType_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
            }
        }

        private void Label384_Click(object sender, global::System.EventArgs e)
        {
        }
    }
}

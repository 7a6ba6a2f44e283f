using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void GenerateHRA_80C_80DIns_80E(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
        {
            // 80C
            if (Conversion.Val(txtTot80C.Text) > 0d)
            {
                ITR2.Schedule80C = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80CJSon();
                ITR2.Schedule80C.Schedule80CDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                int loopTo = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
                for (int iRow = 0, loopTo1 = loopTo; iRow <= loopTo1; iRow = checked(iRow + 1))
                {
                    var O80C = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                    O80C.Amount = Convert.ToInt64(System.Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[iRow, 0].Value)));
                    O80C.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[iRow, 1].Text);
                    ITR2.Schedule80C.Schedule80CDtls.Add(O80C);
                }

                ITR2.Schedule80C.TotalAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(txtTot80C.Text)));
            }
            // Rent/HRA Details - Only applicable to Old regime - 10(13A)

            if (!blnNewTaxRegime && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
            {
                ITR2.ScheduleS.Section10_13A = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.Section10_13AJSon();
                ITR2.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                ITR2.ScheduleS.Section10_13A.ActlHRARecv = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value)));
                ITR2.ScheduleS.Section10_13A.ActlRentPaid = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value)));
                ITR2.ScheduleS.Section10_13A.DtlsSalUsSec171 = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value)));
                ITR2.ScheduleS.Section10_13A.ActlRentPaid10Per = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value)));
                ITR2.ScheduleS.Section10_13A.Sal40Or50Per = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value)));
                ITR2.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = Convert.ToInt64(System.Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value)));
            }
            // 80E
            if (Conversion.Val(txtTot80E.Text) > 0d)
            {
                ITR2.Schedule80E = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EJSon();
                ITR2.Schedule80E.Schedule80EDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                int loopTo2 = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1);
                for (int iRow = 0, loopTo3 = loopTo2; iRow <= loopTo3; iRow = checked(iRow + 1))
                {
                    var O80E = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                    O80E.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[iRow, 0].Value);
                    O80E.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[iRow, 1].Text);
                    O80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[iRow, 2].Text);
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[iRow, 3].Text))
                    {
                        O80E.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[iRow, 3].Text), "yyyy-MM-dd");
                    }

                    O80E.TotalLoanAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[iRow, 4].Value)));
                    O80E.LoanOutstndngAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[iRow, 5].Value)));
                    O80E.Interest80E = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[iRow, 6].Value)));
                    ITR2.Schedule80E.Schedule80EDtls.Add(O80E);
                }

                ITR2.Schedule80E.TotalInterest80E = Convert.ToInt64(System.Math.Round(Conversion.Val(txtTot80E.Text)));
            }
            // 80EE
            if (Conversion.Val(txtTot80EE.Text) > 0d)
            {
                ITR2.Schedule80EE = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEJson();
                ITR2.Schedule80EE.Schedule80EEDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                int loopTo4 = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
                for (int iRow = 0, loopTo5 = loopTo4; iRow <= loopTo5; iRow = checked(iRow + 1))
                {
                    var O80EE = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                    O80EE.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[iRow, 0].Value);
                    O80EE.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[iRow, 1].Text);
                    O80EE.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[iRow, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[iRow, 3].Text))
                    {
                        O80EE.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[iRow, 3].Text), "yyyy-MM-dd");
                    }

                    O80EE.TotalLoanAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[iRow, 4].Value)));
                    O80EE.LoanOutstndngAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[iRow, 5].Value)));
                    O80EE.Interest80EE = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[iRow, 6].Value)));
                    ITR2.Schedule80EE.Schedule80EEDtls.Add(O80EE);
                }

                ITR2.Schedule80EE.TotalInterest80EE = Convert.ToInt64(System.Math.Round(Conversion.Val(txtTot80EE.Text)));
            }
            // 80EEA
            if (Conversion.Val(txtTot80EEA.Text) > 0d)
            {
                ITR2.Schedule80EEA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEAJSon();
                ITR2.Schedule80EEA.PropStmpDtyVal = Convert.ToInt64(System.Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
                ITR2.Schedule80EEA.Schedule80EEADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                int loopTo6 = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
                for (int iRow = 0, loopTo7 = loopTo6; iRow <= loopTo7; iRow = checked(iRow + 1))
                {
                    var O80EEA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                    O80EEA.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[iRow, 0].Value);
                    O80EEA.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[iRow, 1].Text);
                    O80EEA.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[iRow, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[iRow, 3].Text))
                    {
                        O80EEA.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[iRow, 3].Text), "yyyy-MM-dd");
                    }

                    O80EEA.TotalLoanAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[iRow, 4].Value)));
                    O80EEA.LoanOutstndngAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[iRow, 5].Value)));
                    O80EEA.Interest80EEA = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[iRow, 6].Value)));
                    ITR2.Schedule80EEA.Schedule80EEADtls.Add(O80EEA);
                }

                ITR2.Schedule80EEA.TotalInterest80EEA = Convert.ToInt64(System.Math.Round(Conversion.Val(txtTot80EEA.Text)));
            }
            // 80EEB
            if (Conversion.Val(txtTot80EEB.Text) > 0d)
            {
                ITR2.Schedule80EEB = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEBJSon();
                ITR2.Schedule80EEB.Schedule80EEBDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                int loopTo8 = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
                for (int iRow = 0, loopTo9 = loopTo8; iRow <= loopTo9; iRow = checked(iRow + 1))
                {
                    var O80EEB = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                    O80EEB.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[iRow, 0].Value);
                    O80EEB.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[iRow, 1].Text);
                    O80EEB.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[iRow, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[iRow, 3].Text))
                    {
                        O80EEB.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[iRow, 3].Text), "yyyy-MM-dd");
                    }

                    O80EEB.TotalLoanAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[iRow, 4].Value)));
                    O80EEB.LoanOutstndngAmt = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[iRow, 5].Value)));
                    O80EEB.Interest80EEB = Convert.ToInt64(System.Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[iRow, 6].Value)));
                    O80EEB.VehicleRegNo = sprInt80EEB_Sheet1.Cells[iRow, 7].Text;
                    ITR2.Schedule80EEB.Schedule80EEBDtls.Add(O80EEB);
                }

                ITR2.Schedule80EEB.TotalInterest80EEB = Convert.ToInt64(System.Math.Round(Conversion.Val(txtTot80EEB.Text)));
            }
        }

    }
}

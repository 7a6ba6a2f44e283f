using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Windows.Forms;
using ElveTra.My;
namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private void ImportSchedule115BBI(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            //Schedule 115BBI
            spr115BBI_Sheet1.Cells[0, 1].Value = ITR7.Schedule115BBI.DeemedIncSec1023C_113;
            spr115BBI_Sheet1.Cells[1, 1].Value = ITR7.Schedule115BBI.DeemedIncSec111B;
            spr115BBI_Sheet1.Cells[2, 1].Value = ITR7.Schedule115BBI.IncDeemedSec131c;
            spr115BBI_Sheet1.Cells[3, 1].Value = ITR7.Schedule115BBI.IncNotExemptSec131d;
            spr115BBI_Sheet1.Cells[4, 1].Value = ITR7.Schedule115BBI.IncNotExcludedSec111c;
            spr115BBI_Sheet1.Cells[5, 1].Value = ITR7.Schedule115BBI.IncAccInExcess;
            spr115BBI_Sheet1.Cells[6, 1].Value = ITR7.Schedule115BBI.Total;
            spr115BBI_Change(null, null);
        }

        private void ImportSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            //Schedule IT
            if ((ITR7.ScheduleIT != null) && (ITR7.ScheduleIT.TaxPayment != null))
            {
                i = 0;
                foreach (var TaxPayment in ITR7.ScheduleIT.TaxPayment)
                {
                    if (Conversions.ToInteger(ITR7.ScheduleIT.TaxPayment.Count) >= (sprAdvanceTax_Sheet1.RowCount - 1)) { sprAdvanceTax_Sheet1.RowCount += 1; }
                    sprAdvanceTax_Sheet1.Cells[i, 1].Value = (TaxPayment.BSRCode);
                    {
                        if (Information.IsDate(TaxPayment.DateDep))
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
                    }
                    sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment.SrlNoOfChaln);
                    sprAdvanceTax_Sheet1.Cells[i, 4].Value = (TaxPayment.Amt);
                    i = checked(i + 1);
                }
            }
            sprAdvanceTax_Change(null, null);

            //Schedule TDS2
            if (ITR7.ScheduleTDS2 != null)
            {
                if (ITR7.ScheduleTDS2.TDSOthThanSalaryDtls != null)
                {
                    i = 0;
                    foreach (var TDSOthThanSalaryDtls in ITR7.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (Conversions.ToInteger(ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Count) >= (sprTDS16A_Sheet1.RowCount - 1)) { sprTDS16A_Sheet1.RowCount += 1; }
                        if (Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "S", false) == 0) { sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self"; }
                        else if (Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "O", false) == 0) { sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN"; }
                        else sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        if (!(TDSOthThanSalaryDtls.PANofOtherPerson == null)) { sprTDS16A_Sheet1.Cells[i, 1].Text = TDSOthThanSalaryDtls.PANofOtherPerson; }
                        if (!(TDSOthThanSalaryDtls.AadhaarOfOtherPerson == null)) { sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDSOthThanSalaryDtls.AadhaarOfOtherPerson); }
                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSOthThanSalaryDtls.TANOfDeductor;
                        if (!(TDSOthThanSalaryDtls.BroughtFwdTDSAmt == null)) { sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDSOthThanSalaryDtls.DeductedYr); sprTDS16A_Sheet1.Cells[i, 5].Value = TDSOthThanSalaryDtls.BroughtFwdTDSAmt; }
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands == null)) { sprTDS16A_Sheet1.Cells[i, 6].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands; }
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome == null)) { sprTDS16A_Sheet1.Cells[i, 7].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome; }
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS == null)) { sprTDS16A_Sheet1.Cells[i, 8].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS; }
                        sprTDS16A_Sheet1.Cells[i, 9].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome == null)) { sprTDS16A_Sheet1.Cells[i, 10].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome; }
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS == null)) { sprTDS16A_Sheet1.Cells[i, 11].Value = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS; }
                        if (!(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN == null)) { sprTDS16A_Sheet1.Cells[i, 12].Text = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN; }
                        sprTDS16A_Sheet1.Cells[i, 13].Value = TDSOthThanSalaryDtls.GrossAmount;
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSOthThanSalaryDtls.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Value = TDSOthThanSalaryDtls.AmtCarriedFwd;
                        sprTDS16A_Sheet1.Cells[i, 16].Value = TDSOthThanSalaryDtls.TDSSection;
                        i = checked(i + 1);
                    }
                }

                txtTDS16A.Text = Conversions.ToString(ITR7.ScheduleTDS2.TotalTDSonOthThanSals);
            }
            sprTDS16A_Change(null, null);

            //Schedule TDS3
            if (ITR7.ScheduleTDS3 != null)
            {
                if (ITR7.ScheduleTDS3.TDS3onOthThanSalDtls != null)
                {
                    i = 0;
                    foreach (var TDS3onOthThanSalDtls in ITR7.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (Conversions.ToInteger(ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Count) >= (sprTDS26QB_Sheet1.RowCount - 1)) { sprTDS26QB_Sheet1.RowCount += 1; }
                        if (Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "S", false) == 0) { sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self"; }
                        else if (Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "O", false) == 0) { sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN"; }
                        else sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        if (!(TDS3onOthThanSalDtls.PANofOtherPerson == null)) { sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS3onOthThanSalDtls.PANofOtherPerson; }
                        if (!(TDS3onOthThanSalDtls.AadhaarOfOtherPerson == null)) { sprTDS26QB_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDS3onOthThanSalDtls.AadhaarOfOtherPerson); }
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS3onOthThanSalDtls.PANOfBuyerTenant;
                        if (!(TDS3onOthThanSalDtls.AadhaarOfBuyerTenant == null)) { sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDS3onOthThanSalDtls.AadhaarOfBuyerTenant); }
                        if (!(TDS3onOthThanSalDtls.BroughtFwdTDSAmt == null)) { sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDS3onOthThanSalDtls.DeductedYr); sprTDS26QB_Sheet1.Cells[i, 6].Value = TDS3onOthThanSalDtls.BroughtFwdTDSAmt; }
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands == null)) { sprTDS26QB_Sheet1.Cells[i, 7].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands; }
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome == null)) { sprTDS26QB_Sheet1.Cells[i, 8].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome; }
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS == null)) { sprTDS26QB_Sheet1.Cells[i, 9].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS; }
                        sprTDS26QB_Sheet1.Cells[i, 10].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome == null)) { sprTDS26QB_Sheet1.Cells[i, 11].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome; }
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS == null)) { sprTDS26QB_Sheet1.Cells[i, 12].Value = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS; }
                        if (!(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN == null)) { sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN); }
                        sprTDS26QB_Sheet1.Cells[i, 14].Value = TDS3onOthThanSalDtls.GrossAmount;
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = TDS3onOthThanSalDtls.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Value = TDS3onOthThanSalDtls.AmtCarriedFwd;
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = TDS3onOthThanSalDtls.TDSSection;
                        i = checked(i + 1);
                    }
                }
                txtSellerTDS.Text = Conversions.ToString(ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal);

            }
            sprTDS26QB_Change(null, null);

            //Schedule TCS
            if (ITR7.ScheduleTCS != null)
            {
                i = 0;
                if (ITR7.ScheduleTCS.TCSDetails != null)
                {
                    foreach (var TCSDetails in ITR7.ScheduleTCS.TCSDetails)
                    {
                        if (i >= (sprTCS_Sheet1.RowCount - 1)) { sprTCS_Sheet1.RowCount += 1; }
                        if (Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0) { sprTCS_Sheet1.Cells[i, 0].Text = "S - Self"; }
                        else if (Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0) { sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person"; }
                        sprTCS_Sheet1.Cells[i, 1].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!(TCSDetails.DeductedYr == null) && Conversion.Val(TCSDetails.DeductedYr) > 0) { sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr); }
                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCSDetails.BroughtFwdTCSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 8].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = TCSDetails.AmtCarriedFwd;
                        i = checked(i + 1);
                    }
                }
                txtTotalTCS.Text = Conversions.ToString(ITR7.ScheduleTCS.TotalSchTCS);
            }
            sprTCS_Change(null, null);
        }

        private void ImportVerification(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            if (!(ITR7.Verification == null))
            {
                if (!(ITR7.Verification.Declaration == null))
                {
                    txtFullName.Text = ITR7.Verification.Declaration.AssesseeVerName;
                    txtFatherName.Text = ITR7.Verification.Declaration.FatherName;
                    txtVerfPAN.Text = ITR7.Verification.Declaration.AssesseeVerPAN;
                    switch (ITR7.Verification.Declaration.Capacity ?? "")
                    {
                        case "MD":
                            {
                                cboCapacity.SelectedIndex = 0;
                                break;
                            }

                        case "DR":
                            {
                                cboCapacity.SelectedIndex = 1;
                                break;
                            }

                        case "PO":
                            {
                                cboCapacity.SelectedIndex = 2;
                                break;
                            }

                        case "CE":
                            {
                                cboCapacity.SelectedIndex = 3;
                                break;
                            }

                        case "OT":
                            {
                                cboCapacity.SelectedIndex = 4;
                                break;
                            }

                        case "RE":
                            {
                                cboCapacity.SelectedIndex = 5;
                                break;
                            }
                    }
                }

                if (!((ITR7.Verification.Date == null) || (string.IsNullOrWhiteSpace(ITR7.Verification.Date))))
                {
                    if (Information.IsDate(ITR7.Verification.Date))
                        mskDate.Text = Strings.Format(Conversions.ToDate(ITR7.Verification.Date), "dd/MM/yyyy");
                }

                txtVerfPlace.Text = ITR7.Verification.Place;
            }
        }

        private void PicFillFrmComputation_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate json [F6]");
        }

        private void PicImportXML_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        private void PicNonEReturnAckno_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }

        private void PicUploadReturn_Click(System.Object sender, System.EventArgs e)
        {
            if (ChkuploadITR.Checked == true)
            {
                MyProject.Forms.frmOnlineUploadReturn.Show();
                MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                System.ComponentModel.BackgroundWorker bwDitLogin = new System.ComponentModel.BackgroundWorker();
                bwDitLogin.DoWork += new System.ComponentModel.DoWorkEventHandler(bwDitLogin_DoWork);
                bwDitLogin.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                bwDitLogin.RunWorkerAsync();
            }
        }

        private void PicUploadReturn_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(System.Object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }
        private void picValidateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate XML File With XML Validator [F7]");
        }
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string CntryName = "";
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                CntryName = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdTR_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);

            int i;
            i = 0;
            int loopTo = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
            }
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string CntryName = "";

            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                CntryName = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;

                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string CntryName = "";

            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                CntryName = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;

                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string CntryName = "";

            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                CntryName = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;

                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(CntryName, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }
    }
}

using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        internal virtual SheetView sprITR2Sch5A_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate { get; set; }
        internal virtual System.Windows.Forms.TextBox txtRebate87A { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSurcharge { get; set; }
        
        private void WordBTI_BTII(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator,ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat,ref Syncfusion.DocIO.DLS.WordDocument document)
        {

            bookmarkNavigator.MoveToBookmark("SchTI1");
            bookmarkNavigator.InsertText(this.txtSalIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI2");
            bookmarkNavigator.InsertText(this.txtHPIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3ai");
            bookmarkNavigator.InsertText(this.txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3aii");
            bookmarkNavigator.InsertText(this.txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3aiii");
            bookmarkNavigator.InsertText(this.txtSTCGAppRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3aiv");
            bookmarkNavigator.InsertText(this.txtSTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3av");
            bookmarkNavigator.InsertText(this.txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3bi");
            bookmarkNavigator.InsertText(this.txtLTCG10Per.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3bii");
            bookmarkNavigator.InsertText(this.txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3biii");
            bookmarkNavigator.InsertText(this.txtLTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3biv");
            bookmarkNavigator.InsertText(this.txtLTCG.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3c");
            bookmarkNavigator.InsertText(this.txtCGIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3d");
            bookmarkNavigator.InsertText(this.txtBTI3d.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3e");
            bookmarkNavigator.InsertText(this.txtBTI3e.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4a");
            bookmarkNavigator.InsertText(this.txtOtherIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4b");
            bookmarkNavigator.InsertText(this.txtIncSplRate.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4c");
            bookmarkNavigator.InsertText(this.txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4d");
            bookmarkNavigator.InsertText(this.txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI5");
            bookmarkNavigator.InsertText(this.txtTotal.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI6");
            bookmarkNavigator.InsertText(this.txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI7");
            bookmarkNavigator.InsertText(this.txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI8");
            bookmarkNavigator.InsertText(this.txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI9");
            bookmarkNavigator.InsertText(this.txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI10");
            bookmarkNavigator.InsertText(this.txtSplIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI11");
            bookmarkNavigator.InsertText(this.txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI12");
            bookmarkNavigator.InsertText(this.txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI13");
            bookmarkNavigator.InsertText(this.txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI14");
            bookmarkNavigator.InsertText(this.txtAgriIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI15");
            bookmarkNavigator.InsertText(this.txtAggregateIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI16");
            bookmarkNavigator.InsertText(this.txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI17");
            bookmarkNavigator.InsertText(this.txtTI115JC.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1a");
            bookmarkNavigator.InsertText(this.txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT1b");
            bookmarkNavigator.InsertText(this.txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT1c");
            bookmarkNavigator.InsertText(this.txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT1d");
            bookmarkNavigator.InsertText(this.txtdeemedTax.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2a");
            bookmarkNavigator.InsertText(this.txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2b");
            bookmarkNavigator.InsertText(this.txtSplRateTax.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2c");
            bookmarkNavigator.InsertText(this.txtRebate.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2d");
            bookmarkNavigator.InsertText(this.txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2e");
            bookmarkNavigator.InsertText(this.txtRebate87A.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2f");
            bookmarkNavigator.InsertText(this.txtTaxPybleOnRebate.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2gi");
            bookmarkNavigator.InsertText(this.txtSurcharge25per.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2gii");
            bookmarkNavigator.InsertText(this.txtSurcharge.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2giii");
            bookmarkNavigator.InsertText(this.txtTotSurcharge.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTTh");
            bookmarkNavigator.InsertText(this.txtEduCess.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTTi");
            bookmarkNavigator.InsertText(this.txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT3");
            bookmarkNavigator.InsertText(this.txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT4");
            bookmarkNavigator.InsertText(this.txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT5");
            bookmarkNavigator.InsertText(this.txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11a");
            bookmarkNavigator.InsertText(this.txtRelief89.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11b");
            bookmarkNavigator.InsertText(this.txtRelief90.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11c");
            bookmarkNavigator.InsertText(this.txtRelief91.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11d");
            bookmarkNavigator.InsertText(this.txtTotalRelief.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT12");
            bookmarkNavigator.InsertText(this.txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13a");
            bookmarkNavigator.InsertText(this.txtInt234A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13b");
            bookmarkNavigator.InsertText(this.txtInt234B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13c");
            bookmarkNavigator.InsertText(this.txtInt234C.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13d");
            bookmarkNavigator.InsertText(this.txtInt234F.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13e");
            bookmarkNavigator.InsertText(this.txtTotalInterest.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT14");
            bookmarkNavigator.InsertText(this.txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT15a");
            bookmarkNavigator.InsertText(this.txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15b");
            bookmarkNavigator.InsertText(this.txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15c");
            bookmarkNavigator.InsertText(this.txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15d");
            bookmarkNavigator.InsertText(this.txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15e");
            bookmarkNavigator.InsertText(this.txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT16");
            bookmarkNavigator.InsertText(this.txtTaxPayable.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT17");
            bookmarkNavigator.InsertText(this.txtRefund.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchBA");
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            int Count;
            int newRow = 0;
            for (Count = 0; Count <= sprSchBA_Sheet1.NonEmptyRowCount - 1; Count++)
            {
                newRow = Count + 1;
                Syncfusion.DocIO.DLS.IWTable Tables = document.Sections[0].Tables[88];
                if (Count < (sprSchBA_Sheet1.NonEmptyRowCount - 1))
                    Tables.AddRow(true, true);
                Tables[newRow, 2].AddParagraph().AppendText((Count + 1).ToString()).ApplyCharacterFormat(characterformat);
                Tables[newRow, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Count, 0].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Count, 1].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Count, 2].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Count, 3].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 7].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Count, 4].Text).ApplyCharacterFormat(characterformat);
            }

            int Temp1 = newRow + 1;
            for (Count = 0; Count <= sprBankForeign_Sheet1.NonEmptyRowCount - 1; Count++)
            {
                newRow = Count + Temp1;
                Syncfusion.DocIO.DLS.IWTable Tables = document.Sections[0].Tables[88];
                if (Count < sprBankForeign_Sheet1.NonEmptyRowCount)

                    Tables.AddRow(true, true);

                Tables[newRow, 2].AddParagraph().AppendText((Count + 1).ToString()).ApplyCharacterFormat(characterformat);
                Tables[newRow, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Count, 0].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Count, 1].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Count, 2].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Count, 3].Text).ApplyCharacterFormat(characterformat);

            }
            if (cboYNOutsideIndia.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchBA15Yes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("SchBA15No");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("VerFullName");
            bookmarkNavigator.InsertText(this.txtFullName.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerFatherName");
            bookmarkNavigator.InsertText(this.txtFatherName.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerPAN");
            bookmarkNavigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerPlace");
            bookmarkNavigator.InsertText(this.txtVerPlace.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerDate");
            bookmarkNavigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerCapacity");
            bookmarkNavigator.InsertText(this.cboCapacity.Text).ApplyCharacterFormat(characterformat);
        }
        private void Word5A_AL(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator,ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat,ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            bookmarkNavigator.MoveToBookmark("Sch5AName");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5APAN");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A12");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A13");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A14");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A15");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[3, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A32");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A33");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A34");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A35");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A42");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[6, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A43");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[6, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A44");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A45");
            bookmarkNavigator.InsertText(this.sprITR2Sch5A_Sheet1.Cells[6, 5].Text).ApplyCharacterFormat(characterformat);

            int Count, newRow;
            for (Count = 0; Count <= sprImmovableAsset_Sheet1.NonEmptyRowCount - 1; Count++)//'for the row wise entry
            {
                newRow = Count + 4;
                Syncfusion.DocIO.DLS.IWTable Tables = document.Sections[0].Tables[82];
                if (Count < sprImmovableAsset_Sheet1.NonEmptyRowCount - 1)
                    Tables.AddRow(true, true);
                Tables[newRow, 1].AddParagraph().AppendText((Count + 1).ToString()).ApplyCharacterFormat(characterformat);
                Tables[newRow, 2].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Count, 0].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 3].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Count, 1].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 2].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 3].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 4].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 5].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 6].Text + " " + sprImmovableAsset_Sheet1.Cells[Count, 7].Text + " " +sprImmovableAsset_Sheet1.Cells[Count, 8].Text).ApplyCharacterFormat(characterformat);
                Tables[newRow, 4].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Count, 9].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchALJewellery");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALArchaeology");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALVehicles");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALBank");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALShares");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALInsurance");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALLoans");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALCash");
            bookmarkNavigator.InsertText(this.sprSchAL17_Sheet1.Cells[9, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchALD");
            bookmarkNavigator.InsertText(this.txtScheduleAL.Text).ApplyCharacterFormat(characterformat);
        }
    }
}

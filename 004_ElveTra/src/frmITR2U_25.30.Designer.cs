using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;


namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		void WordBTI_BTII(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			bookmarkNavigator.MoveToBookmark("SchTI1");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSalIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI2");
			bookmarkNavigator.InsertText(Conversions.ToString(txtHPIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3ai");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSTCG15Per.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3ai2");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSTCG20Per.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aii");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSTCG30Per.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aiii");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSTCGAppRate.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aiv");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSTCGSpecialRateDTAA.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3av");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotalSTCG.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3bi");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLTCG10Per.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI3bib");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLTCG125Per.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI3bii");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLTCG20Per.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3biii");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLTCGSpecialRateDTAA.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3biv");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLTCG.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtCGIncome.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI3d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtBTI3d.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI3e");
			bookmarkNavigator.InsertText(Conversions.ToString(txtBTI3e.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI4a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtOtherIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtIncSplRate.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRaceHorseIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4d");
            bookmarkNavigator.InsertText(Conversions.ToString(txtTotalOtherSourceIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI5");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotal.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI6");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLossesOfCurrentYear.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI7");
			bookmarkNavigator.InsertText(Conversions.ToString(txtBalanceAftSetOff.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI8");
			bookmarkNavigator.InsertText(Conversions.ToString(txtBfLossesSetOff.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI9");
			bookmarkNavigator.InsertText(Conversions.ToString(txtGrossTotalIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI10");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSplIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI11");
			bookmarkNavigator.InsertText(Conversions.ToString(txtDeductionChapVIA.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI12");
			bookmarkNavigator.InsertText(Conversions.ToString(txtBalanceTotalIncome.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTI13");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSchSITotalIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI14");
			bookmarkNavigator.InsertText(Conversions.ToString(txtAgriIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI15");
			bookmarkNavigator.InsertText(Conversions.ToString(txtAggregateIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI16");
			bookmarkNavigator.InsertText(Conversions.ToString(txtLossesOfCrYear.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI17");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversions.ToString(txtTI115JC.Text))).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTT1a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtdeemedIncome.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtDeemedSurcharge.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtdeemedEducation.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtdeemedTax.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtNormalRateTax.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSplRateTax.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRebate.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTaxPayableOnTotalIncome.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTT2e");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRebate87A.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2f");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTaxPybleOnRebate.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2gi");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSurcharge25per.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2gii");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSurcharge.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2giii");
			
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotSurcharge.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTTh");
			bookmarkNavigator.InsertText(Conversions.ToString(txtEduCess.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTTi");
			bookmarkNavigator.InsertText(Conversions.ToString(txtGrossTaxLiability.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT3");
            bookmarkNavigator.InsertText(Conversions.ToString(txtGrossTaxPayable.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTT4");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTaxPaid115JD.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT5");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTaxPayable115JD.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRelief89.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRelief90.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRelief91.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTT11d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotalRelief.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT12");
			bookmarkNavigator.InsertText(Conversions.ToString(txtNetTaxLiability.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtInt234A.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtInt234B.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtInt234C.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtInt234F.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("SchTT13e");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotalInterest.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT14");
			bookmarkNavigator.InsertText(Conversions.ToString(txtAggregateLiability.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15a");
			bookmarkNavigator.InsertText(Conversions.ToString(txtAdvTaxPaid.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15b");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTDSPaid.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15c");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTCSPaid.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15d");
			bookmarkNavigator.InsertText(Conversions.ToString(txtSATaxPaid.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15e");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTotalTaxesPaid.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT16");
			bookmarkNavigator.InsertText(Conversions.ToString(txtTaxPayable.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT17");
			bookmarkNavigator.InsertText(Conversions.ToString(txtRefund.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchBA");
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			int num;
			int loopTo = sprSchBA_Sheet1.NonEmptyRowCount -1;
			int j = default;
			for (int i = 0; i <= loopTo; i++)
			{
				j = i + 1;
				var table = document.Sections[0].Tables[88];
				if (i < sprSchBA_Sheet1.NonEmptyRowCount-1)
				{
					table.AddRow(true, true);
				}
				
				table[j, 2].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                 

			}
			num = j + 1;
			int loopTo2 = sprBankForeign_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo2; i++)
			{
				j = i + num;

				var table = document.Sections[0].Tables[88];
                if (i < sprBankForeign_Sheet1.NonEmptyRowCount)
                {
                   table.AddRow(true, true);
                }
                table[j, 2].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				table[j, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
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
			bookmarkNavigator.InsertText(Conversions.ToString(txtFullName.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerFatherName");
			bookmarkNavigator.InsertText(Conversions.ToString(txtFatherName.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerPAN");
			bookmarkNavigator.InsertText(Conversions.ToString(txtVerificationPAN.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("VerPlace");
			bookmarkNavigator.InsertText(Conversions.ToString(txtVerPlace.Text)).ApplyCharacterFormat(characterformat);
			
			bookmarkNavigator.MoveToBookmark("VerDate");
			bookmarkNavigator.InsertText(Conversions.ToString(mskFormDate.Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerCapacity");
			bookmarkNavigator.InsertText(Conversions.ToString(cboCapacity.Text)).ApplyCharacterFormat(characterformat);
		}

		void Word5A_AL(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			bookmarkNavigator.MoveToBookmark("Sch5AName");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5APAN");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[1, 2].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A12");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 2].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A13");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 3].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A14");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 4].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A15");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 5].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A32");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 2].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A33");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 3].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A34");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 4].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A35");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 5].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A42");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 2].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A43");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 3].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A44");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 4].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A45");
			bookmarkNavigator.InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 5].Text)).ApplyCharacterFormat(characterformat);
			int loopTo = sprImmovableAsset_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				int j = i + 4;
				var table = document.Sections[0].Tables[82];
                if (i < sprImmovableAsset_Sheet1.NonEmptyRowCount-1)
                {
                    table.AddRow(true, true);
                }
                table[j, 1].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				table[j, 2].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				table[j, 3].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[i, 1].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 2].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 3].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 4].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 5].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 6].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 7].Text + " " + sprImmovableAsset_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[j, 4].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("SchALJewellery");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[1, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALArchaeology");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[2, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALVehicles");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[3, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALBank");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[5, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALShares");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[6, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALInsurance");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[7, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALLoans");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[8, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALCash");
			bookmarkNavigator.InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[9, 1].Text)).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALD");
			bookmarkNavigator.InsertText(Conversions.ToString(txtScheduleAL.Text)).ApplyCharacterFormat(characterformat);
		}
    }
}

namespace ElveTra {
	public partial class frmITR6U_24 : System.Windows.Forms.Form {

		private void PopulateWordBankSchedule_TDS_TI(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
	        //  Schedule TDS
	        Syncfusion.DocIO.DLS.IWTable tableSchTDS;
	        int i;
	        int j;
	        int loopTo = (int)(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
	        for (i = 0; i <= loopTo; i++)
	        {
		        j = i + 4;
		        tableSchTDS = document.Sections[1].Tables[54];
		        if (i < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
			        tableSchTDS.AddRow();
		        tableSchTDS[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 5].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
	        }

	        int loopTo1 = (int)(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
	        for (i = 0; i <= loopTo1; i++)
	        {
		        j = i + 5;
		        tableSchTDS = document.Sections[1].Tables[55];
		        if (i < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
			        tableSchTDS.AddRow();
		        tableSchTDS[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
	        }

	        int loopTo2 = (int)(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
	        for (i = 0; i <= loopTo2; i++)
	        {
		        j = i + 5;
		        tableSchTDS = document.Sections[1].Tables[57];
		        if (i < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
			        tableSchTDS.AddRow();
		        tableSchTDS[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 17].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
	        }

	        int loopTo3 = (int)(sprTCS_Sheet1.NonEmptyRowCount - 1);
	        for (i = 0; i <= loopTo3; i++)
	        {
		        j = i + 4;
		        tableSchTDS = document.Sections[1].Tables[59];
		        if (i < sprTCS_Sheet1.NonEmptyRowCount - 1)
			        tableSchTDS.AddRow();
		        tableSchTDS[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
		        tableSchTDS[j, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
	        }

	        bookmarkNavigator.MoveToBookmark("SchBTI1");
	        bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI2i");
	        bookmarkNavigator.InsertText(txtPGFromBusiness.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI2ii");
	        bookmarkNavigator.InsertText(txtPFFromSpeculativeBusiness.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI2iii");
	        bookmarkNavigator.InsertText(txtPFFromSpecifiedBusiness.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI2v");
	        bookmarkNavigator.InsertText(txt115BBG.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI2vi");
	        bookmarkNavigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3ai");
	        bookmarkNavigator.InsertText(txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3aii");
	        bookmarkNavigator.InsertText(txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3aiii");
	        bookmarkNavigator.InsertText(txtSTGCAppRate.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3aiv");
	        bookmarkNavigator.InsertText(txtSTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3av");
	        bookmarkNavigator.InsertText(txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3bi");
	        bookmarkNavigator.InsertText(txtLTCG15Per.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3bii");
	        bookmarkNavigator.InsertText(txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3biii");
	        bookmarkNavigator.InsertText(txtLTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3biv");
	        bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI3c");
	        bookmarkNavigator.InsertText(txtCGIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI4a");
	        bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI4b");
	        bookmarkNavigator.InsertText(txtIncSplRate.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI4c");
	        bookmarkNavigator.InsertText(txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI4d");
	        bookmarkNavigator.InsertText(txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI5");
	        bookmarkNavigator.InsertText(txtTotal.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI6");
	        bookmarkNavigator.InsertText(txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI7");
	        bookmarkNavigator.InsertText(txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI8");
	        bookmarkNavigator.InsertText(txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI9");
	        bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI10");
	        bookmarkNavigator.InsertText(txtSplIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI11a");
	        bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI11b");
	        bookmarkNavigator.InsertText(txtDeductVIAII.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI11c");
	        bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI12");
	        bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI13");
	        bookmarkNavigator.InsertText(txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI14");
	        bookmarkNavigator.InsertText(txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI15");
	        bookmarkNavigator.InsertText(txtIncChargeableNormalRate.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI16");
	        bookmarkNavigator.InsertText(txtAgriIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI17");
	        bookmarkNavigator.InsertText(txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTI18");
	        bookmarkNavigator.InsertText(txtDeemedncome115JB.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI1a");
	        bookmarkNavigator.InsertText(txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI1b");
	        bookmarkNavigator.InsertText(txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI1c");
	        bookmarkNavigator.InsertText(txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI1d");
	        bookmarkNavigator.InsertText(txtdeemedTax.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2a");
	        bookmarkNavigator.InsertText(txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2b");
	        bookmarkNavigator.InsertText(txtSplRateTax.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2c");
	        bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2di");
	        bookmarkNavigator.InsertText(txtSur25.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2diii");
	        bookmarkNavigator.InsertText(txtTotalSur.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2e");
	        bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI2f");
	        bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI3");
	        bookmarkNavigator.InsertText(txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI4");
	        bookmarkNavigator.InsertText(txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI5");
	        bookmarkNavigator.InsertText(txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI6a");
	        bookmarkNavigator.InsertText(txtRelief90.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI6b");
	        bookmarkNavigator.InsertText(txtRelief91.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI6c");
	        bookmarkNavigator.InsertText(txtTotalRelief.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI7");
	        bookmarkNavigator.InsertText(txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI8a");
	        bookmarkNavigator.InsertText(txtInt234A.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI8b");
	        bookmarkNavigator.InsertText(txtInt234B.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI8c");
	        bookmarkNavigator.InsertText(txtInt234C.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI8d");
	        bookmarkNavigator.InsertText(txtInt234F.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI8e");
	        bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI9");
	        bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI10a");
	        bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI10b");
	        bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI10c");
	        bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI10d");
	        bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI10e");
	        bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI11");
	        bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("SchBTTI12");
	        bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);

	        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
	        {
		        tableSchTDS = document.Sections[1].Tables[51];
		        int loopTo4 = (int)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
		        for (i = 0; i <= loopTo4; i++)
		        {
			        j = i + 2;
			        if (i < sprSchBA_Sheet1.NonEmptyRowCount - 1)
				        tableSchTDS.AddRow();
			        tableSchTDS[j, 2].AddParagraph().AppendText(Microsoft.VisualBasic.Conversion.Val(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        }
	        }

	        if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
	        {
		        tableSchTDS = document.Sections[1].Tables[52];
		        int loopTo5 = (int)(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
		        for (i = 0; i <= loopTo5; i++)
		        {
			        j = i + 2;
			        if (i < sprBankForeign_Sheet1.NonEmptyRowCount - 1)
				        tableSchTDS.AddRow();
			        tableSchTDS[j, 2].AddParagraph().AppendText(Microsoft.VisualBasic.Conversion.Val(i + 1).ToString());
			        tableSchTDS[j, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			        tableSchTDS[j, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
		        }
	        }

	        //  Insert in Verification Place
	        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
	        {
		        bookmarkNavigator.MoveToBookmark("SchBTTI14y");
		        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
	        }
	        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboYNOutsideIndia.Text, "No", false) == 0)
	        {
		        bookmarkNavigator.MoveToBookmark("SchBTTI14n");
		        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
	        }

	        bookmarkNavigator.MoveToBookmark("Verifyname");
	        bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("Verifyparent");
	        bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("Verifycapacity");
	        bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("VerifyPAN");
	        bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("VerifyPlace");
	        bookmarkNavigator.InsertText(txtVeriPlace.Text).ApplyCharacterFormat(characterformat);
	        bookmarkNavigator.MoveToBookmark("Verifydate");
	        bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
        }

	    private void sprOwnership_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
		    if (e.AdvanceNext)
			    sprOwnership_Sheet1.RowCount = sprOwnership_Sheet1.RowCount + 1;
	    }
        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
		    if (e.AdvanceNext)
		    {
				FarPoint.Win.Spread.SheetView _with11 = this.sprAuditSec_Sheet1;
				_with11.RowCount = _with11.RowCount + 1;
			}
	    }
	    private void sprHoldingStatus_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
			if (e.AdvanceNext)
		    {
				FarPoint.Win.Spread.SheetView _with12 = this.sprHoldingStatus_Sheet1;

				_with12.RowCount = _with12.RowCount + 1;
			}
	    }
	    private void sprBusiness_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
			if (e.AdvanceNext)
		    {
				FarPoint.Win.Spread.SheetView _with13 = this.sprBusiness_Sheet1;

				_with13.RowCount = _with13.RowCount + 1;
			}
	    }
	    private void sprKeyPersons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
			if (e.AdvanceNext)
		    {
				FarPoint.Win.Spread.SheetView _with14 = this.sprKeyPersons_Sheet1;
				_with14.RowCount = _with14.RowCount + 1;
			}
	    }
	    private void sprShareHolder_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	    {
			if (e.AdvanceNext)
		    {
				FarPoint.Win.Spread.SheetView _with15 = this.sprShareHolder_Sheet1;
				_with15.RowCount = _with15.RowCount + 1;
			}
	    }
    }
}

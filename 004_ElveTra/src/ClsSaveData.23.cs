/*
 * Saves an assessee's tax-payment rows and income-head flags for the year in TPITRMod1.strAY,
 * reading from one of four return forms chosen by the ITRName string "1" to "4". Both methods
 * first delete the stored rows for that assessee and year, then rebuild them from the form's
 * current controls, so each save replaces earlier data rather than merging with it.
 * SaveAdv_SATaxDetails2024 walks a payment grid and sends each dated row either to AdvTaxDetails
 * or to TaxPaidbeforeSelfAssessment, depending on InstallmentNo. It then writes both tables back
 * through Connect.UpdateDataSet. SaveIncomeHead2024 inserts one IncomeHeads row of 0/1 flags. Any
 * other ITRName leaves the old rows deleted and writes nothing new.
 */
using Microsoft.VisualBasic;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class clsSaveData
	{
		/// <summary>
		/// Rebuilds the payment records for one assessee from the payment grid of the selected
		/// form. Each row whose date column parses as a date becomes exactly one new row in one of
		/// two tables.
		/// </summary>
		private void SaveAdv_SATaxDetails2024(string ITRName, long lnAssNo)
		{
			// The delete must run before the selects below, so that the tables loaded afterwards
			// start empty and only the grid's rows get written back.
			TPITRMod1.strsql = "Delete From AdvTaxDetails where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			Connect.RunSql(TPITRMod1.strsql);
			TPITRMod1.strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + TPITRMod1.strAY.ToString() + "'";
			Connect.RunSql(TPITRMod1.strsql);
			// After the deletes, these selects return empty tables that still carry the column
			// schema that NewRow needs. The same query strings are passed to UpdateDataSet at the
			// end to write the added rows.
			string strString22 = "Select * From AdvTaxDetails where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY + "'";
			System.Data.DataTable dsAdvTaxDetails = Connect.GetTable(strString22);
			string strString23 = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
			System.Data.DataTable dsTaxPayment = Connect.GetTable(strString23);

			string _ITRName_ = ITRName;
			short counter;
			DataRow dr_AdvTaxDetails, dr_TaxPayment;
			// The comparison is case-sensitive (ignoreCase is false), but the values "1" to "4"
			// have no case anyway.
			if (string.Compare(_ITRName_, "1", false) == 0)
			{
				// Last row index is NonEmptyRowCount - 1. With 3 non-empty rows the loop visits
				// rows 0, 1 and 2; with 0 rows the bound is -1 and the loop body never runs. The
				// checked cast throws OverflowException if the bound exceeds the short range.
				short _lAdvTaxDetails_ = checked((short) (ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.NonEmptyRowCount - 1));
				for (counter = 0; counter <= _lAdvTaxDetails_; counter = checked ((short) (counter + 1))) {
					// Rows whose column 2 is blank or not a date are skipped entirely and saved
					// nowhere. Columns read are 1 BSR code, 2 date, 3 challan number, 4 amount;
					// column 0 is not read.
					if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 2].Text)) {
						// A positive installment number sends the row to AdvTaxDetails. A result
						// of zero or below sends it to TaxPaidbeforeSelfAssessment.
						if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 2].Text)) > 0) {
							
							dr_AdvTaxDetails = dsAdvTaxDetails.NewRow();
							dr_AdvTaxDetails["AY"] = TPITRMod1.strAY;
							dr_AdvTaxDetails["AssesseeNo"] = lnAssNo;
							// InstallmentNo is evaluated again on the same date, so the stored
							// value matches the one the branch tested.
							dr_AdvTaxDetails["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 2].Text));
							dr_AdvTaxDetails["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 1].Text;
							// The date is stored as the cell's text, not as the converted
							// DateTime.
							dr_AdvTaxDetails["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 2].Text;
							dr_AdvTaxDetails["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 3].Text;
							// Conversion.Val reads only the leading numeric part of the text:
							// "1,500" gives 1 and "abc" or a blank cell gives 0.
							dr_AdvTaxDetails["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 4].Text);
							dsAdvTaxDetails.Rows.Add(dr_AdvTaxDetails);
						} else {
							
							// Non-installment payments go to a table whose columns are named
							// differently: DateOfPayment, ChallanSrNo and Amount.
							dr_TaxPayment = dsTaxPayment.NewRow();
							dr_TaxPayment["AY"] = TPITRMod1.strAY;
							dr_TaxPayment["AssesseeNo"] = lnAssNo;
							dr_TaxPayment["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 1].Text;
							dr_TaxPayment["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 2].Text;
							dr_TaxPayment["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 3].Text;
							dr_TaxPayment["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.sprTxPayment_Sheet1.Cells[(int) counter, 4].Text);
							dsTaxPayment.Rows.Add(dr_TaxPayment);
						}
					}
				}
			}
			else if (string.Compare(_ITRName_, "4", false) == 0)
			{
				// The ITR4 form's grid is sprTaxPayment_Sheet1, but it uses the same column layout
				// and routing as the ITR1 branch.
				short _lAdvTaxDetails_1 = checked ((short) (ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.NonEmptyRowCount - 1));
				for (counter = 0; counter <= _lAdvTaxDetails_1; counter = checked ((short) (counter + 1))) {
					if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 2].Text)) {
						if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 2].Text)) > 0) {
							
							dr_AdvTaxDetails = dsAdvTaxDetails.NewRow();
							dr_AdvTaxDetails["AY"] = TPITRMod1.strAY;
							dr_AdvTaxDetails["AssesseeNo"] = lnAssNo;
							dr_AdvTaxDetails["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 2].Text));
							dr_AdvTaxDetails["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 1].Text;
							dr_AdvTaxDetails["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 2].Text;
							dr_AdvTaxDetails["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 3].Text;
							dr_AdvTaxDetails["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 4].Text);
							
							dsAdvTaxDetails.Rows.Add(dr_AdvTaxDetails);
						} else {
							
							dr_TaxPayment = dsTaxPayment.NewRow();
							dr_TaxPayment["AY"] = TPITRMod1.strAY;
							dr_TaxPayment["AssesseeNo"] = lnAssNo;
							dr_TaxPayment["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 1].Text;
							dr_TaxPayment["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 2].Text;
							dr_TaxPayment["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 3].Text;
							dr_TaxPayment["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.sprTaxPayment_Sheet1.Cells[(int) counter, 4].Text);
							dsTaxPayment.Rows.Add(dr_TaxPayment);
						}
					}
				}
			}
			else if (string.Compare(_ITRName_, "2", false) == 0)
			{
				// ITR2 reads sprAdvanceTax_Sheet1 with the same column layout. A row still lands
				// in TaxPaidbeforeSelfAssessment when its date gives no positive installment.
				short _lAdvTaxDetails_2 = checked ((short) (ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1));
				for (counter = 0; counter <= _lAdvTaxDetails_2; counter = checked ((short) (counter + 1))) {
					if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text)) {
						if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text)) > 0) {
							
							dr_AdvTaxDetails = dsAdvTaxDetails.NewRow();
							dr_AdvTaxDetails["AY"] = TPITRMod1.strAY;
							dr_AdvTaxDetails["AssesseeNo"] = lnAssNo;
							dr_AdvTaxDetails["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text));
							dr_AdvTaxDetails["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 1].Text;
							dr_AdvTaxDetails["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text;
							dr_AdvTaxDetails["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 3].Text;
							dr_AdvTaxDetails["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 4].Text);
							
							dsAdvTaxDetails.Rows.Add(dr_AdvTaxDetails);
						} else {
							
							dr_TaxPayment = dsTaxPayment.NewRow();
							dr_TaxPayment["AY"] = TPITRMod1.strAY;
							dr_TaxPayment["AssesseeNo"] = lnAssNo;
							dr_TaxPayment["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 1].Text;
							dr_TaxPayment["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text;
							dr_TaxPayment["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 3].Text;
							dr_TaxPayment["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 4].Text);
							dsTaxPayment.Rows.Add(dr_TaxPayment);
						}
					}
				}
			}
			else if (string.Compare(_ITRName_, "3", false) == 0)
			{
				// ITR3 repeats the ITR2 logic against its own form's sprAdvanceTax_Sheet1 grid.
				short _lAdvTaxDetails_3 = checked ((short) (ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1));
				for (counter = 0; counter <= _lAdvTaxDetails_3; counter = checked ((short) (counter + 1))) {
					if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text)) {
						if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text)) > 0) {
							
							dr_AdvTaxDetails = dsAdvTaxDetails.NewRow();
							dr_AdvTaxDetails["AY"] = TPITRMod1.strAY;
							dr_AdvTaxDetails["AssesseeNo"] = lnAssNo;
							dr_AdvTaxDetails["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text));
							dr_AdvTaxDetails["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 1].Text;
							dr_AdvTaxDetails["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text;
							dr_AdvTaxDetails["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 3].Text;
							dr_AdvTaxDetails["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 4].Text);
							
							dsAdvTaxDetails.Rows.Add(dr_AdvTaxDetails);
						} else {
							
							dr_TaxPayment = dsTaxPayment.NewRow();
							dr_TaxPayment["AY"] = TPITRMod1.strAY;
							dr_TaxPayment["AssesseeNo"] = lnAssNo;
							dr_TaxPayment["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 1].Text;
							dr_TaxPayment["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 2].Text;
							dr_TaxPayment["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 3].Text;
							dr_TaxPayment["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.sprAdvanceTax_Sheet1.Cells[(int) counter, 4].Text);
							dsTaxPayment.Rows.Add(dr_TaxPayment);
						}
					}
				}
			}
			// Runs for every ITRName. For an unmatched name both tables are still empty, so the
			// deletes above stand with nothing re-added.
			Connect.UpdateDataSet(strString22, dsAdvTaxDetails);
			Connect.UpdateDataSet(strString23, dsTaxPayment);
		}

		/// <summary>
		/// Replaces the single IncomeHeads row for the assessee and year with flags showing which
		/// income heads the selected form currently has.
		/// </summary>
		private void SaveIncomeHead2024(string ITRName, long lnAssNo)
		{
			// Each flag starts at 0 and is only ever raised to 1. A head the branch never inspects
			// is saved as 0.
			short lSal = default(short);
			short lHP = default(short);
			short lCG = default(short);
			short lBP = default(short);
			short lOS = default(short);

			// The delete before the insert keeps this method to at most one IncomeHeads row per
			// assessee and year.
			TPITRMod1.strsql = "Delete from IncomeHeads where AssesseeNo='" + lnAssNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			string _ITRName_ = ITRName;
			if (string.Compare(_ITRName_, "1", false) == 0)
			{
				// The test is != 0, so a negative amount also sets the flag. Blank or non-numeric
				// text converts to 0 and leaves it unset.
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtSalIncome.Text) != 0.0)
				{
					lSal = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHouseIncome.Text) != 0.0)
				{
					lHP = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtOtherIncome.Text) != 0.0)
				{
					lOS = 1;
				}
				// For ITR1 the capital gains and business flags are never set, so CG and BP are
				// always saved as 0.
				TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + lSal.ToString() + "," + lHP.ToString() + "," + lCG.ToString() + "," + lBP.ToString() + "," + lOS.ToString() + ")";
				Connect.RunSql(TPITRMod1.strsql);
			}
			else if (string.Compare(_ITRName_, "4", false) == 0)
			{
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtSalIncome.Text) != 0.0)
				{
					lSal = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHouseIncome.Text) != 0.0)
				{
					lHP = 1;
				}

				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtOtherIncom.Text) != 0.0)
				{
					lOS = 1;
				}
				// For ITR4 the business flag is set regardless of any amount, and CG always stays
				// 0.
				lBP = 1;
				TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + lSal.ToString() + "," + lHP.ToString() + "," + lCG.ToString() + "," + lBP.ToString() + "," + lOS.ToString() + ")";
				Connect.RunSql(TPITRMod1.strsql);
			}
			else if (string.Compare(_ITRName_, "2", false) == 0)
			{
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtSalIncome.Text) != 0.0)
				{
					lSal = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtHousePropIncome.Text) != 0.0)
				{
					lHP = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtIncomeFrmOthSrc.Text) != 0.0)
				{
					lOS = 1;
				}
				// The non-short-circuit | evaluates both totals. A nonzero short-term or long-term
				// capital gains total sets CG; ITR2 never sets BP, so it is saved as 0.
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtTotalCGSTCG.Text) != 0.0 | Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtTotalLTCG.Text) != 0.0)
				{
					lCG = 1;
				}
				TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + lSal.ToString() + "," + lHP.ToString() + "," + lCG.ToString() + "," + lBP.ToString() + "," + lOS.ToString() + ")";
				Connect.RunSql(TPITRMod1.strsql);
			}
			else if (string.Compare(_ITRName_, "3", false) == 0)
			{
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtSalIncome.Text) != 0.0)
				{
					lSal = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtHousePropIncome.Text) != 0.0)
				{
					lHP = 1;
				}
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtIncomeFrmOthSrc.Text) != 0.0)
				{
					lOS = 1;
				}
				// ITR3 flags capital gains the same way as ITR2.
				if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtTotalCGSTCG.Text) != 0.0 | Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtTotalLTCG.Text) != 0.0)
				{
					lCG = 1;
				}
				// Unlike ITR2, ITR3 always sets the business flag.
				lBP = 1;
				TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + lSal.ToString() + "," + lHP.ToString() + "," + lCG.ToString() + "," + lBP.ToString() + "," + lOS.ToString() + ")";
				Connect.RunSql(TPITRMod1.strsql);
			}
		}
	}
}

/*
 * Rebuilds one assessee's TDS/TCS entries, tax payment challans and income-head flags for the
 * assessment year in TPITRMod1.strAY, reading from the ITR 1 or ITR 4 form grids chosen by ITRName
 * ("1" or "4"). Each method first deletes stored rows with SQL DELETE statements and then writes
 * fresh ones. Two methods select into a DataTable, add new DataRows built from grid cells, and
 * pass the select text and the table to Connect.UpdateDataSet. The income-head method builds a
 * single insert statement instead. SQL text moves through the shared TPITRMod1.strsql field and
 * the Connect helper, so the order of assignments to that field matters.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Data;

namespace ElveTra
{
	public partial class clsSaveData
	{
		
		/// <summary>
		/// Deletes the assessee's stored TDS rows for the year, then adds one row per filled grid
		/// line from the chosen form and writes the table back in a single UpdateDataSet call.
		/// </summary>
		private void SaveTDS_TCS2025(string ITRName, long lnAssNo)
		{
			
			// Set to "TDS" before the TDS grids are read. The TCS loops write the literal "TCS"
			// instead.
			string tmpTDSTCS;
			
			// 'Delete previous saved Data
			TPITRMod1.strsql = "delete from TDSDetails where AssesseeNo='" + lnAssNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
			Connect.RunSql(TPITRMod1.strsql);
			
			
			// Runs after the delete with the same filter, so the matching rows are already gone.
			// Rec arrives empty but still carries the TDSDetails columns that the NewRow calls
			// below need.
			TPITRMod1.strsql = "Select * from TDSDetails where AssesseeNo='" + lnAssNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' AND TDSfor='Other'";
			DataTable Rec = Connect.GetTable(TPITRMod1.strsql);
			
			// There is no default branch. Any ITRName other than "1" or "4" adds no rows, but the
			// delete above has already run and UpdateDataSet is still called.
			switch(ITRName)
			{
				
				case "1" :
					//********** Logic for ITR 1 Form
					DataRow dr = null;
					int i = 0;
					//Save TDS
					tmpTDSTCS = "TDS";
					
					// The bound is NonEmptyRowCount minus one, so a count of 3 visits rows 0, 1
					// and 2, and a count of 0 skips the loop.
					for (i = 0; i <= ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.NonEmptyRowCount - 1; i++)
					{
						// With vbTextCompare, StrComp against "" gives 0 only for empty text. A
						// line with a blank column 0 (the TAN) is skipped even if its other cells
						// are filled.
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							dr = Rec.NewRow();
							dr["AssesseeNo"] = lnAssNo.ToString();
							dr["AY"] = TPITRMod1.strAY;
							dr["TDSfor"] = "";
							dr["Description"] = "from Salary";
							dr["TDSTCS"] = tmpTDSTCS.ToString();
							dr["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 1].Text;
							dr["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 0].Text;
							// Conversion.Val reads only the leading number of text, so "1500abc"
							// gives 1500 and non-numeric text gives 0. A bad amount is stored as
							// zero rather than rejected.
							dr["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 2].Value);
							dr["TaxDeducted"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 3].Value);
							// Reads the same cell (column 3) as TaxDeducted, so the amount claimed
							// always equals the tax deducted for salary lines.
							dr["AmountClaimed"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16AB_Sheet1.Cells[i, 3].Value);
							Rec.Rows.Add(dr);
						}
					}
					
					// This grid has a wider layout: column 3 is the deducted year, column 4 the
					// tax, used for both deducted and claimed, and column 5 the carry-forward.
					for (i = 0; i <= ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							dr = Rec.NewRow();
							dr["AssesseeNo"] = lnAssNo.ToString();
							dr["AY"] = TPITRMod1.strAY;
							dr["TDSfor"] = "";
							dr["Description"] = "from Other Sources";
							dr["TDSTCS"] = tmpTDSTCS.ToString();
							dr["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 1].Text;
							dr["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 0].Text;
							dr["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 2].Value);
							// Stored from the cell Value without Val, so whatever the cell holds
							// is passed to the DataRow unchanged.
							dr["DeductedYear"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 3].Value;
							dr["TaxDeducted"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 4].Value);
							dr["AmountClaimed"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 4].Value);
							dr["AmountCarryfd"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS16A_Sheet1.Cells[i, 5].Value);
							Rec.Rows.Add(dr);
						}
					}
					
					// Same column layout as the grid above: TAN, name, amount, year, tax,
					// carry-forward.
					for (i = 0; i <= ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							dr = Rec.NewRow();
							dr["AssesseeNo"] = lnAssNo.ToString();
							dr["AY"] = TPITRMod1.strAY;
							dr["TDSfor"] = "";
							dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
							dr["TDSTCS"] = tmpTDSTCS.ToString();
							dr["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 1].Text;
							dr["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 0].Text;
							dr["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 2].Value);
							dr["DeductedYear"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 3].Value;
							dr["TaxDeducted"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 4].Value);
							dr["AmountClaimed"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 4].Value);
							dr["AmountCarryfd"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTDS26QC_Sheet1.Cells[i, 5].Value);
							Rec.Rows.Add(dr);
						}
					}
					
					// TCS lines use the same six-column layout and the same blank-TAN skip rule.
					for (i = 0; i <= ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							dr = Rec.NewRow();
							dr["AssesseeNo"] = lnAssNo.ToString();
							dr["AY"] = TPITRMod1.strAY;
							dr["TDSfor"] = "";
							dr["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
							// A literal is used here because tmpTDSTCS still holds "TDS".
							dr["TDSTCS"] = "TCS";
							dr["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 1].Text;
							dr["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 0].Text;
							dr["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 2].Value);
							dr["DeductedYear"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 3].Value;
							dr["TaxDeducted"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 4].Value);
							dr["AmountClaimed"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 4].Value);
							dr["AmountCarryfd"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[i, 5].Value);
							Rec.Rows.Add(dr);
						}
					}
					break;
					
				case "4" :
					//********** Logic for ITR 4 Form
					DataRow row = null;
					int j = 0;
					// The ITR 4 branch uses its own row variable and counter, so they do not clash
					// with the ITR 1 locals in the shared switch scope.
					tmpTDSTCS = "TDS";
					
					// Salary grid with four columns: TAN, name, amount paid, and tax, which is
					// copied to both deducted and claimed.
					for (j = 0; j <= ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1; j++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							row = Rec.NewRow();
							row["AssesseeNo"] = lnAssNo.ToString();
							row["AY"] = TPITRMod1.strAY;
							row["TDSfor"] = "";
							row["Description"] = "from Salary";
							row["TDSTCS"] = tmpTDSTCS.ToString();
							row["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 1].Text;
							row["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 0].Text;
							row["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 2].Value);
							row["TaxDeducted"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 3].Value);
							row["AmountClaimed"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnSalary_Sheet1.Cells[j, 3].Value);
							Rec.Rows.Add(row);
						}
					}
					
					// This grid is laid out differently from the others. Column 0 is the TAN, 3
					// the tax deducted, 4 the amount claimed, 5 the amount paid and 7 the
					// carry-forward. DeductorName is not set, so that column keeps the new row's
					// default.
					for (j = 0; j <= ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1; j++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							row = Rec.NewRow();
							row["AssesseeNo"] = lnAssNo.ToString();
							row["AY"] = TPITRMod1.strAY;
							row["TDSfor"] = "";
							row["Description"] = "from Other Sources";
							row["TDSTCS"] = tmpTDSTCS.ToString();
							row["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 0].Text;
							row["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 5].Value);
							row["TaxDeducted"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 3].Value);
							row["AmountClaimed"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 4].Value);
							row["AmountCarryfd"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDSOnOthThanSal_Sheet1.Cells[j, 7].Value);
							Rec.Rows.Add(row);
						}
					}
					
					for (j = 0; j <= ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.NonEmptyRowCount - 1; j++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							row = Rec.NewRow();
							row["AssesseeNo"] = lnAssNo.ToString();
							row["AY"] = TPITRMod1.strAY;
							row["TDSfor"] = "";
							row["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
							row["TDSTCS"] = tmpTDSTCS.ToString();
							row["DeductorName"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 1].Text;
							row["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 0].Text;
							row["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 2].Value);
							// The year is stored raw, as in the ITR 1 version of this grid.
							row["DeductedYear"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 3].Value;
							row["TaxDeducted"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 4].Value);
							row["AmountClaimed"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 4].Value);
							row["AmountCarryfd"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTDS26QC_Sheet1.Cells[j, 5].Value);
							Rec.Rows.Add(row);
						}
					}
					
					for (j = 0; j <= ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.NonEmptyRowCount - 1; j++)
					{
						if (Microsoft.VisualBasic.Strings.StrComp(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 0].Text, "", Constants.vbTextCompare) != 0)
						{
							row = Rec.NewRow();
							row["AssesseeNo"] = lnAssNo.ToString();
							row["AY"] = TPITRMod1.strAY;
							row["TDSfor"] = "";
							row["Description"] = "Rent Paid by Ind/HUF u/s 194IB";
							// Marked "TCS" literally. As in the other-than-salary loop,
							// DeductorName is not filled.
							row["TDSTCS"] = "TCS";
							row["DeductorTAN"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 0].Text;
							row["AmountPaid"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 6].Value);
							row["TaxDeducted"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 4].Value);
							row["AmountClaimed"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 5].Value);
							row["AmountCarryfd"] =  Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTCS_Sheet1.Cells[j, 8].Value);
							Rec.Rows.Add(row);
						}
					}
					break;
			}
			
			// TPITRMod1.strsql still holds the select text assigned before GetTable, because
			// nothing in between reassigns it. Setting that field to other SQL inside the switch
			// would change what UpdateDataSet receives.
			Connect.UpdateDataSet(TPITRMod1.strsql, Rec);
		}
		
		/// <summary>
		/// Clears the year's stored advance-tax and self-assessment payments, then sorts each dated
		/// challan line from the form into one of the two tables and writes both back.
		/// </summary>
		private void SaveAdv_SATaxDetails2025(string ITRName, long lnAssNo)
		{
			
			//Delete previous saved Data Adv Tax Details & Tax Paid
			TPITRMod1.strsql = "Delete From AdvTaxDetails where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			Connect.RunSql(TPITRMod1.strsql);
			
			// The second table is cleared before either select runs, so both DataTables come back
			// empty and the old challans are not kept.
			TPITRMod1.strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			
			
			// Kept in a local rather than the shared strsql, so each table's own select text is
			// still available for its write-back at the end.
			string strSelQry = "Select * From AdvTaxDetails where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY + "'";
			DataTable Rec = Connect.GetTable(strSelQry);
			
			string strSelQry_Tax = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + lnAssNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
			DataTable RecTax = Connect.GetTable(strSelQry_Tax);
			

			switch(ITRName)
			{
				case "1":
					DataRow dr;
					DataRow dr1;
					short j;
					// Cast to short to match the counter. An empty grid gives -1, and the loop
					// does not run.
					var loopTo = (short) (ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.NonEmptyRowCount - 1);
					for (j = 0; j <= loopTo; j++)
					{
						// Lines whose column 2 text is not a date are dropped entirely and go to
						// neither table.
						if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 2].Text))
						{
							// The split depends only on InstallmentNo for the challan date. A
							// result above zero, for example 2, makes an AdvTaxDetails row with
							// InstallmentNo 2. Zero or less makes a TaxPaidbeforeSelfAssessment
							// row instead. InstallmentNo is evaluated twice for the same date.
							if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 2].Text)) > 0)
							{
								dr = Rec.NewRow();
								dr["AY"] = TPITRMod1.strAY;
								dr["AssesseeNo"] = lnAssNo;
								dr["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 2].Text));
								dr["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 1].Text;
								// Saved as the grid's text, not the converted date, so the stored
								// value keeps the form's formatting.
								dr["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 2].Text;
								dr["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 3].Text;
								// Amount text goes through Val, so a non-numeric entry becomes 0.
								dr["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 4].Text);
								Rec.Rows.Add(dr);
							}
							else
							{
								// This table uses different column names (DateOfPayment,
								// ChallanSrNo, Amount) for the same four grid cells.
								dr1 = RecTax.NewRow();
								dr1["AY"] = TPITRMod1.strAY;
								dr1["AssesseeNo"] = lnAssNo;
								dr1["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 1].Text;
								dr1["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 2].Text;
								dr1["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 3].Text;
								dr1["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprTxPayment_Sheet1.Cells[j, 4].Text);
								RecTax.Rows.Add(dr1);
							}
						}
					}
					break;
					
				case "4":
					DataRow row;
					DataRow row1;
					short i;
					// The ITR 4 grid uses the same columns as the ITR 1 grid: 1 BSR code, 2 date,
					// 3 challan number, 4 amount.
					var loopTo1 = (short) (ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.NonEmptyRowCount - 1);
					for (i = 0; i <= loopTo1; i++)
					{
						if (Information.IsDate(ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 2].Text))
						{
							// Same routing rule as the ITR 1 branch: a positive installment number
							// goes to advance tax, anything else to tax paid before
							// self-assessment.
							if (InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 2].Text)) > 0)
							{
								row = Rec.NewRow();
								row["AY"] = TPITRMod1.strAY;
								row["AssesseeNo"] = lnAssNo;
								row["InstallmentNo"] = InstallmentNo(Conversions.ToDate(ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 2].Text));
								row["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 1].Text;
								row["ChallanDate"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 2].Text;
								row["ChallanNo"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 3].Text;
								row["ChallanAmount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 4].Text);
								Rec.Rows.Add(row);
							}
							else
							{
								row1 = RecTax.NewRow();
								row1["AY"] = TPITRMod1.strAY;
								row1["AssesseeNo"] = lnAssNo;
								row1["BSRCode"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 1].Text;
								row1["DateOfPayment"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 2].Text;
								row1["ChallanSrNo"] = ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 3].Text;
								row1["Amount"] = Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprTaxPayment_Sheet1.Cells[i, 4].Text);
								RecTax.Rows.Add(row1);
							}
						}
					}
					break;
			}
			
			// Each table is written with its own select text. If the first write throws, the
			// second table is not written, although both deletes have already run.
			Connect.UpdateDataSet(strSelQry, Rec);
			Connect.UpdateDataSet(strSelQry_Tax, RecTax);
		}
		
		/// <summary>
		/// Replaces the assessee's IncomeHeads row for the year with 0/1 flags showing which income
		/// heads the form has a nonzero amount for.
		/// </summary>
		private void SaveIncomeHead2025(string ITRName, long lnAssNo)
		{
			//Delete Income Heads

			TPITRMod1.strsql = "Delete from IncomeHeads where AssesseeNo='" + lnAssNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
			// Done before the switch, so for an unknown ITRName the old row is removed and no new
			// one is inserted.
			Connect.RunSql(TPITRMod1.strsql);
			
			
			// Each flag starts at 0 and is only ever set to 1. CG is never set in either branch,
			// so it is always saved as 0.
			short sal = default;
			short HP = default;
			short CG = default;
			short BP = default;
			short OS = default;
			
			switch(ITRName)
			{
				case "1":

					// Val gives 0 for empty or non-numeric text, so a blank box leaves the flag at
					// 0. "50000" sets it to 1, and so does a negative amount.
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtSalIncome.Text) != 0)
					{
						sal = 1;
					}
					
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtHouseIncome.Text) != 0)
					{
						HP = 1;
					}
					
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtOtherIncome.Text) != 0)
					{
						OS = 1;
					}
					
					// For assessee 123 with salary and other income only, this produces
					// values(123,'<AY>',1,0,0,0,1). AssesseeNo is written unquoted here, while AY
					// is quoted.
					TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) " + "values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + sal.ToString() + "," + HP.ToString() + "," + CG.ToString() + "," + BP.ToString() + "," + OS.ToString() + ")";
					Connect.RunSql(TPITRMod1.strsql);
					
					break;

				case "4":
					//Sal
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtSalIncome.Text) != 0)
					{
						sal = 1;
					}
					
					// Hp
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtHouseIncome.Text) != 0)
					{
						HP = 1;
					}
					
					// OS
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtOtherIncom.Text) != 0)
					{
						OS = 1;
					}
					
					// Business income is flagged unconditionally for ITR 4, without reading any
					// amount.
					BP = 1;
					
					// Same statement shape as the ITR 1 branch, so both forms produce rows with
					// identical columns.
					TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) " + "values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "'," + sal.ToString() + "," + HP.ToString() + "," + CG.ToString() + "," + BP.ToString() + "," + OS.ToString() + ")";
					Connect.RunSql(TPITRMod1.strsql);
					break;
					
			}
		}
		
	} //Cls
	
} //Namespc

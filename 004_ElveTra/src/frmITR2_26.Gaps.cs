/*
 * Loads the ITR-2 entry form for the assessee and assessment year held in TPITRMod1, and keeps its
 * totals in step while the user edits. SQL is built from TPITRMod1.intAssesseeNo and strAY, and
 * each table's rows are copied into FarPoint grids and text boxes. frmITR2_Load fixes the order:
 * set up the grids, read the options and the tax tables, then import a saved JSON return, fill
 * from the computation tables, or, in import mode, import, save and end the program. Small
 * handlers sum grid columns or text boxes with Conversion.Val, add grid rows on Advance, and
 * record the clicked grid in TPITRMod1.activeSpread. Fill methods end by calling the grids' Change
 * handlers directly, so the totals cover the rows just loaded.
 */
using Keys = System.Windows.Forms.Keys;
using BriteRex.API21;
using BriteRex;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Timers;
using System.Windows.Forms;
using System;

// Members that the files of frmITR2_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR2_26
    {


        /// <summary>
        /// Copies the Investment80CCE rows of the current assessee and year into spr80CDetails,
        /// skipping rows whose InvestmentDesc mentions 80CCD(1) or 80CCC. It then reruns
        /// spr80CDetails_Change so whatever that handler derives from the grid follows the new
        /// rows. Any exception goes to ClsError and does not reach the caller.
        /// </summary>
        private void Fill80CCEDetails()
        {
            // Resets the VB Err state, so an error left over from earlier code is not mixed into
            // what the catch below reports.
            ProjectData.ClearProjectError();
            try
            {
                var oDsToBind = new DataTable();
                var SplitStr = "";
                // Clears every cell in the grid's current extent before refilling, so rows from an
                // earlier fill do not stay under the new ones; the last argument limits the
                // clearing to cell data.
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                // Both key values are placed into the SQL text as quoted strings.
                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                oDsToBind = Connect.GetTable(TPITRMod1.strsql);
                // RCount counts only the rows actually written, so skipped 80CCD(1)/80CCC records
                // leave no gaps in the grid. It is a short inside a checked block, so going past
                // 32767 rows throws OverflowException, which the catch reports.
                short RCount = 0;
                checked
                {
                    // With an empty table LastIndex is -1, so the loop is skipped but
                    // spr80CDetails_Change still runs on the cleared grid.
                    int LastIndex = oDsToBind.Rows.Count - 1;
                    for (int i = 0; i <= LastIndex; i++)
                    {
                        SplitStr = oDsToBind.Rows[i]["InvestmentDesc"].ToString();
                        // String.Contains is case-sensitive, so a description holding "80ccc" in
                        // lower case is still copied.
                        if (!(SplitStr.Contains("80CCD(1)") | SplitStr.Contains("80CCC")))
                        {
                            // Grows the sheet when the next write would land on its last row,
                            // which keeps one spare empty row under the data. With RowCount 3,
                            // rows 0 and 1 are written as they are; before row 2 the test 2 >= 2
                            // adds a row, giving 4.
                            if (RCount >= spr80CDetails_Sheet1.RowCount - 1)
                                spr80CDetails_Sheet1.RowCount += 1;
                            // Column 0 gets the amount as a cell Value and column 1 gets the
                            // other-info text.
                            spr80CDetails_Sheet1.Cells[RCount, 0].Value = oDsToBind.Rows[i]["InvestmentAmt"].ToString();
                            spr80CDetails_Sheet1.Cells[RCount, 1].Text = oDsToBind.Rows[i]["InvestmentOthInfo"].ToString();
                            RCount = (short)(RCount + 1);
                        }
                    }

                    // Called once after the loop, not per row, and receives null for both sender
                    // and event args.
                    spr80CDetails_Change(null, null);
                }
            }
            catch (Exception ex2)
            {
                // Stores the exception in the VB Err state before ClsError.LogError and
                // ReportErrors run, and clears it afterwards. The location text passed by ref
                // names the procedure in the log.
                ProjectData.SetProjectError(ex2);
                var strProcName = "frmITR-2_25 - Fill80CCEDetails()";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
		
		/// <summary>
		/// In import mode the data goes straight to clsSaveData, with no confirmation and no
		/// success message; frmITR2_Load takes this path with null arguments. When the user runs
		/// it, they must answer Yes, and No leaves the computation as it was.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			
			if (TPITRMod1.blnImportITR)
			{

                clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
			}
			else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
			{
				clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
			}
		}
		
		/// <summary>
		/// Rebuilds the sub-residency list for the chosen status. The list is cleared and the
		/// non-resident group disabled first, so only index 1 ends with the group enabled. Any
		/// index outside 0 to 2, such as -1 when nothing is selected, leaves the list empty and the
		/// group disabled.
		/// </summary>
		private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			
			cboSubResident.Items.Clear();
			grbnonResident.Enabled = false;
			
			switch (cboResStatus.SelectedIndex)
			{
				case 0:
					clsITRItems.SubResident(0, cboSubResident);
					
					break;
				case 1:
					clsITRItems.SubResident(1, cboSubResident);
					grbnonResident.Enabled = true;
					break;
				case 2:
					clsITRItems.SubResident(2, cboSubResident);
					break;
			}
		}
		
		/// <summary>
		/// Enlarges the grid through TPITRMod1.MaximiseSpread while it has focus; the Leave handler
		/// below shrinks it again with MinimisedSprad.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

		/// <summary>
		/// AdvanceNext is true when the user moves forward past the edge of the grid. The new row
		/// is inserted at NonEmptyRowCount, right after the rows that hold data, whereas the other
		/// Advance handlers here append at RowCount.
		/// </summary>
		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}

		}
		
		/// <summary>
		/// Recomputes column 15 of the edited row as columns 5 + 6 + 8 - 9 - 11; with 1000, 200, 0,
		/// 300 and 100 it stores 800. Conversion.Val reads a blank cell as 0 and a text cell only
		/// up to its first non-numeric character. TempValue only holds each cell value as it is
		/// passed in.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			sprTDS26QB_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 11].Value);
		}
		
		/// <summary>
		/// The dividend total is the sum of the three dividend boxes; 100, 50 and an empty box give
		/// "150". Setting txtDividendsIncome.Text raises its TextChanged, so the gross
		/// other-sources total below is refreshed in the same step.
		/// </summary>
		private void txtDividend22e_TextChanged(object sender, EventArgs e)
		{
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22f.Text));
		}
		
		/// <summary>
		/// Gross other-sources income is dividends + interest + rent + txtTot562x + others. Each
		/// box goes through Conversion.Val, so "12abc" counts as 12 and an empty box as 0. The sum
		/// is rebuilt from all five boxes, not adjusted by a difference.
		/// </summary>
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}
		
		/// <summary>
		/// Adds the five listed boxes into txtTot562x; that value feeds the gross other-sources sum
		/// above whenever that sum is rebuilt.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}
		
		/// <summary>
		/// Adds the nine interest boxes into txtInterestIncome. Like the other sums here it reads
		/// every box again, so the result does not depend on which box raised the event.
		/// </summary>
		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}

		/// <summary>
		/// Loads tax payments and TDS/TCS credits for the current assessee and year into four
		/// grids. Advance tax, TaxPaidbeforeSelfAssessment and SATax rows share one row counter in
		/// sprAdvanceTax, so the three sources stack one after another. TDSDetails rows are then
		/// sorted into sprTCS, sprTDS26QB or sprTDS16A, each with its own counter. Each grid's
		/// Change handler is finally called directly. The grids are not cleared first, so cells
		/// this method does not write keep what they held.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Next-row counters for the three credit grids; each record advances only the counter
			// of the grid it was written to.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			intRow = 0;
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// The sheet grows before the amount test. A record without a positive
				// ChallanAmount leaves intRow unchanged, so the next record goes into the same
				// row: amounts 5000, 0 and 3000 fill rows 0 and 1.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					// Column 0 labels the payment type: "Advance Tax" here, and "SA Tax" for both
					// later tables.
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			// Continues at the intRow where advance tax stopped. Unlike the first loop, every
			// record is copied whatever its Amount.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Uses the same column mapping as the previous loop, reading the SATax table and still
			// appending after the earlier rows.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// A synthetic change at cell 0,0 makes sprAdvanceTax_Change run once over every
			// payment just copied.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// With no TDSDetails rows the loop is skipped, but the three Change handlers at the
			// end still run.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// All three grids are checked for every record, although only one of them is
					// written; a grid grows only when its own counter has reached its RowCount.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// TCS records are chosen by an exact, case-sensitive TDSTCS value of "TCS". A
					// non-blank TDSFor marks credit for another PAN: OthPAN goes to column 2 and
					// the amounts to columns 6, 8 and 10. Otherwise the self columns 5, 7 and 10
					// are used, with SpousePAN in column 9.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// The brought-forward year and amount are filled only when AmountBroughtfd
						// reads as more than 0.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// Records reach this grid when Description is exactly the 194IB rent text
						// or the 194IA property-sale text, or when TPITRMod1.CheckPAN returns
						// false for the DeductorTAN value. Every other non-TCS record goes to
						// sprTDS16A.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						// As for TCS, only a positive brought-forward amount fills the year and
						// amount columns.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// Keeps only the section code before the first dash, trying the en dash
						// first. So "194IA – Sale of property-land" gives "194IA", "194C-Contract"
						// gives "194C", and a section with no dash is only trimmed.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						// Other-PAN records put AmountClaimed into both columns 9 and 10 and
						// OthIncome into column 8. Self records instead put TaxDeducted into
						// column 7 and AmountClaimed into column 10. Column 14 holds AmountPaid
						// either way.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							// Maps Description to a head-of-income code in column 15; 194IB rent
							// counts as HP and a 194IA sale as CG. A description that matches no
							// case leaves column 15 as it was.
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// AmountCarryfd is copied as raw text, not passed through
							// Conversion.Val like the other amounts.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// Spouse columns 11 to 13 are filled only when TDSSpouse, once trimmed, is
						// exactly "Yes"; the comparison is case-sensitive, so "yes" is ignored.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow26Q += 1;
					}
					else
					{
						// The 16A layout sits one column left of the 26QB one: TAN in 3,
						// brought-forward year and amount in 4 and 5, head code in 14,
						// carry-forward in 15, and the section code in 16.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						// Unlike the other two grids, any nonzero brought-forward amount, negative
						// ones included, fills the year and amount.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							// Uses the same mapping as for sprTDS26QB, plus "TDS Deducted u/s
							// 194N", which gets "NA".
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr2)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// Runs after the PAN branch, so for an other-PAN record with TDSSpouse
						// "Yes" the SpousePAN replaces the OthPAN written to column 12 above.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow16A += 1;
					}
				}

			}
			rsTDSDetails.Dispose();
			// Each credit grid's Change handler gets a synthetic change at 0,0, so its totals
			// cover every row loaded above.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}
        /// <summary>
        /// Runs WordPopulation and then resets the cursor to the default. If WordPopulation throws,
        /// the cursor line is skipped and the error goes to ClsError under the location text given.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }



        /// <summary>
        /// Copies login details into the shared frmWebBrowser instance: the DOB, the PAN as user
        /// ID, the stored e-filing password and the full name. Strings.Trim only trims the ends, so
        /// an empty middle name leaves two spaces: "A", "" and "B" give "A  B". lblITR always gets
        /// "1". BringToFront raises the form if it is already open.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = this.strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread when it is clicked, so module code that acts
        /// on the active spread targets it; sprOS2, sprOtherAllowanceDetails and sprPTI do the same
        /// below.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        /// <summary>
        /// Appends one row at the bottom when the user moves forward past the grid's end; the other
        /// CG deduction grids repeat this.
        /// </summary>
        private void sprCGDeduction115F_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds the 54B total from column 4 of rows 0 through NonEmptyRowCount - 1. The box is
        /// set to "" first and Val("") is 0, so 5000 and 2000 give "7000", while an empty grid
        /// leaves the box "" rather than "0". The box is rewritten on every row, so a TextChanged
        /// handler on it sees each running sum.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Works like the 54B total, but the amount is read from column 3.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int row = 0;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[row, 3].Value));
        }

        private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
            }
        }


        /// <summary>
        /// Works like the 54B total, summing column 4 into txtTotalDeduction54.
        /// </summary>
        private void sprCGDeduction54_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54_Sheet1.Cells[acrdRow, 4].Value)));
        }

        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }
        private void sprOtherAllowanceDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOtherAllowanceDetails_Sheet1.RowCount += 1;
            }
        }
		
		/// <summary>
		/// Sums column 1 into txtTotalOtherAllowance. The Int16 bound is converted in a checked
		/// context, so more than 32768 non-empty rows throws OverflowException. With no rows the
		/// bound is -1 and the box stays "".
		/// </summary>
		private void sprOtherAllowanceDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalOtherAllowance.Text = "";
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(this.txtTotalOtherAllowance.Text) + Conversion.Val((object)this.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 1].Value));
		}

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherAllowanceDetails;
        }

		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		/// <summary>
		/// Sums column 2 into txtOtherExemptIncome from row 0 up to NonEmptyRowCount - 1 inclusive.
		/// The box starts as "", so an empty grid leaves it blank, and the bound is cast to short
		/// in a checked context.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

		/// <summary>
		/// Sets column 7 of each row to column 5 minus column 6, so 10000 and 2500 give 7500. It
		/// then totals column 7 into txtSchPTIIncome and column 8 into txtSchPTITDS. Rows whose
		/// column 3 text is Sec23FBB, SectionBIncomeExmptDetails or SectionCIncomeExmptDetails also
		/// add column 7 to txtExemptPass. All three boxes start at "0", so an empty grid shows 0.
		/// </summary>
		private void sprPTI_Change(object sender, ChangeEventArgs e)
		{
			this.txtSchPTIIncome.Text = Conversions.ToString(0);
			this.txtSchPTITDS.Text = Conversions.ToString(0);
			this.txtExemptPass.Text = Conversions.ToString(0);
			short lastRow = checked((short)(this.sprPTI_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				this.sprPTI_Sheet1.Cells[(int)row, 7].Value = Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 5].Value) - Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 6].Value);
				this.txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchPTIIncome.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				this.txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(this.txtSchPTITDS.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 8].Value));
				if (Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					this.txtExemptPass.Text = Conversions.ToString(Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				}
				checked
				{
					row += 1;
				}
			}
		}

        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }

        /// <summary>
        /// The total surcharge is the sum of the two surcharge boxes; a blank box counts as 0.
        /// </summary>
        private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }

        /// <summary>
        /// Keys F2 to F11 each run a toolbar picture's click handler, passing the key event args as
        /// the EventArgs. F5 runs PicNonEReturnAckno_Click. F1, F12 and all other keys do nothing
        /// here.
        /// </summary>
        private void frmITR2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        /// <summary>
        /// The attribute stops the JIT from inlining or optimizing this method. Loading runs in a
        /// fixed order: grid drop-downs, then the options, tax and assessee tables, then the return
        /// file path, then one of three paths: import and exit, load a saved JSON return, or fill
        /// from the computation tables. Grid captions, the window title, the password, the
        /// acknowledgement and the DonotOpenAck option are set afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void frmITR2_Load(object sender, EventArgs e)
        {
            // Both tax-regime combos start disabled, and nothing in this method enables them
            // again.
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
            WindowState = FormWindowState.Maximized;
            // Raised for the whole load and lowered near the end, once the data has been filled.
            blnLoadFormITR = true;
            TPITRMod1.AddExemptIteminList();
            cboCivilCode.SelectedIndex = 1;
            // Keeps the first four characters of TPITRMod1.strAY.
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            cboReturnType.SelectedIndex = 0;
            cboState.Items.AddRange(TPITRMod1.arrStateList);
        // FillEmployerCategory takes the sheet by ref, so it is passed through a local and written
        // back, keeping any replacement the callee makes. sprBfCfLosses_Sheet1 and Panel1 are
        // handled the same way below.
        FarPoint.Win.Spread.SheetView sprSalary_Sheet2 = sprSalary_Sheet1;
            clsITRItems.FillEmployerCategory(ref sprSalary_Sheet2, 13);
            sprSalary_Sheet1 = sprSalary_Sheet2;
            // One editable state drop-down, showing at most 10 entries, is shared by every state
            // column; for sprHouseProperty it is set on row 2 rather than a column.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType.Items = TPITRMod1.arrStateList;
            comboBoxCellType.MaxDrop = 10;
            comboBoxCellType.ListOffset = 0;
            comboBoxCellType.ListWidth = 0;
            comboBoxCellType.Editable = true;
            sprSalary_Sheet1.Columns[16].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GA_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GB_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GC_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GD_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GGA_Sheet1.Columns[4].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprImmovableAsset_Sheet1.Columns[6].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprHouseProperty_Sheet1.Rows[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprLTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprSTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            // A second shared drop-down lists TPITRMod1.arrCountryList for the country columns and
            // for row 20 of sprHouseProperty; cboNonResJuri gets the same list.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType2.Items = TPITRMod1.arrCountryList;
            comboBoxCellType2.MaxDrop = 10;
            comboBoxCellType2.ListOffset = 0;
            comboBoxCellType2.ListWidth = 0;
            comboBoxCellType2.Editable = true;
            sprITR2SchdFSI_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchdTR_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FAA_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA2_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA3_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA4_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAB_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAC_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAD_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAF_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAG_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAE_Sheet1.Columns[10].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSTCG2_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprDeduct8_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprOS2_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprImmovableAsset_Sheet1.Columns[7].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprBankForeign_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprHouseProperty_Sheet1.Rows[20].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprEmtDTAA_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);

            // sprOS89A uses clsITRItems.arr89ACountryList instead, with the drop-down's other
            // settings left at their defaults.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType3 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType3.Items = clsITRItems.arr89ACountryList;
            sprOS89A_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType3;

            FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet2 = sprBfCfLosses_Sheet1;
            TPITRMod1.PopulateAYInBFLosses(ref sprBfCfLosses_Sheet2);
            sprBfCfLosses_Sheet1 = sprBfCfLosses_Sheet2;
            Control control = Panel1;
            TPITRMod1.TextBackColor(ref control);
            Panel1 = (Panel)control;
            // Lets pending window messages run, so the form can repaint before the database reads.
            Application.DoEvents();
            // TaxDetails and AssesseeInfo are kept in form fields, while ITOptions goes to the
            // shared TPITRMod1.dtOption, which is read again at the end of this method.
            TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from ITOptions";
            TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

            // blnNewTaxRegime is true only when TaxRegimeApp reads exactly "NewRegime"; any other
            // text, including other casing, gives false.
            if (Operators.CompareString(RuntimeHelpers.GetObjectValue(Connect.Getsqlvalue(TPITRMod1.strsql)).ToString(), "NewRegime", false) == 0)
            {
                blnNewTaxRegime = true;
            }
            else
            {
                blnNewTaxRegime = false;
            }

            // The return path is built from TPITRMod1.DBPath after GetSharedFolderPath runs, as
            // DBPath\ITR\ITR-2, then the assessee number and strAY separated by spaces, with no
            // extension. Assessee 15 gives "...\ITR\ITR-2 15 " followed by strAY.
            TPITRMod1.GetSharedFolderPath();
            strITRName = "ITR-2";
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            // FillITRDetails and ClearForm run before any import, so the JSON or computation fill
            // below writes into a reset form.
            FillITRDetails("");
            ClearForm();
            
            // Import mode takes the first .json file in ImportXML under the startup path; First
            // throws if there is none. It imports that file and saves it through
            // btnSaveToComputation_Click, which skips its confirmation in this mode. It then ends
            // the application, so nothing after this block runs.
            if (TPITRMod1.blnImportITR)
            {
                var dInfo = new System.IO.DirectoryInfo(Application.StartupPath + @"\ImportXML");
                var files = dInfo.GetFiles("*.json").First();
                blnLoadFormITR = true;
                ImportFromJson(files.FullName);
                btnSaveToComputation_Click(null, null);
                ProjectData.EndApp();
            }

            cboReturnType.Text = "Original";
            // When returns are kept in the database, clsSaveXMLtoDB.OpenDBfiles looks for a saved
            // ITR2 .Json file, and if one is found its sFilePath replaces the path built above.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB clsSaveXMLtoDB = new clsSaveXMLtoDB();
                clsSaveXMLtoDB.OpenDBfiles("ITR2", ".Json");
                if (clsSaveXMLtoDB.isfileAvailable)
                {
                    streReturnFile = clsSaveXMLtoDB.sFilePath;
                }
            }
            // If saveReturnfile which means return filed or saved
            IEnumerator enumerator = null;
            // Dir returns "" when the file does not exist. A saved return is loaded and marked in
            // red; otherwise the form is filled from the computation tables and marked in blue.
            if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFile), "", false) != 0)
            {
                ImportFromJson(streReturnFile);
                lblFillFrom.Text = "Filled from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else
            {
                lblFillFrom.Text = "Filled from Computation";
                lblFillFrom.ForeColor = Color.Blue;
                FillFromDataBase_Bank_Sal_HP_OS();
                try
                {
                    // Applies TPITRMod1.TextBackColor to every tab page the way foreach would,
                    // disposing the enumerator if it supports IDisposable; this happens only on
                    // the computation path.
                    enumerator = TabControl1.TabPages.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        control = (Control)RuntimeHelpers.GetObjectValue(enumerator.Current);
                        TPITRMod1.TextBackColor(ref control);
                        _ = control;
                    }
                }
                finally
                {
                    if (enumerator is IDisposable)
                        (enumerator as IDisposable).Dispose();
                }
                // Attached here, after cboReturnType.Text was set to "Original", and only when no
                // saved return file was found.
                cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
            }
            // Lowered once the fill is done; the lines that follow only set captions and read
            // records.
            blnLoadFormITR = false;
            // Each grid's Tag holds a caption text, available to any code that reads the active
            // grid's Tag.
            sprSalary.Tag = " Details of Income from salary";
            sprHouseProperty.Tag = " Details of Income from House Property";
            sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source";
            sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA";
            spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit";
            spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit";
            spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit";
            spr80GD.Tag = "Donations entitled for 50% deduction subject to qualifying limit";
            sprIncChargebleIT3.Tag = "Income chargeable to tax at special rates";
            sprAdvanceTax.Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax";
            sprTDS16.Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]";
            sprTDS16A.Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]";
            sprTDS26QB.Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)";
            sprITR2SchdTR.Tag = "Summary of tax relief claimed for taxes paid outside India";
            sprSchBA.Tag = "Other Bank Account Details  (Other Than Above)";
            sprMinorIncome.Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee";
            sprITR2SchdFSI.Tag = " Details of Income form outside India and tax relief";
            sprSchITR2FAA.Tag = " Details of Foreign Bank Accounts";
            sprITR2SchFAB.Tag = "Details of Financial Interest in any Entity";
            sprITR2SchFAC.Tag = "Details of Immovable Property";
            sprITR2SchFAD.Tag = "Details of any other Asset in the nature of Investment";
            sprITR2SchFAE.Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above.";
            sprITR2SchFAF.Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor";
            sprITR2SchFAG.Tag = "Details of  any other income derived from any source";
            sprITR2CoOwnerProp.Tag = "Property wise Detail of Co-Owner";
            sprTenantDetails.Tag = "Property wise Detail of Tenant";
            sprSTCG1.Tag = "Amount deemed to be short term capital gains under sections 54B";
            sprSTCG2.Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA";
            sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F";
            sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA";
            sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]";
            sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB";

            string Major = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString();
            string Minor = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString();
            string Build = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString();

            string appVersion = Major.ToString() + "." + Minor + "." + Build;
            ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + appVersion.ToString();
            
            // The e-filing password is taken from the first AssesseeInfo row only when none is set
            // yet and the table has a row.
            if (Operators.CompareString(strefilingPwd, "", false) == 0 && dtAssesseeInfo.Rows.Count > 0)
            {
                var dtRow = dtAssesseeInfo.Rows[0];
                strefilingPwd = dtRow["eFilePwd"].ToString();
            }

            // UNION joins ReturnInfo25 and ReturnInfo and drops duplicate rows. For each row whose
            // Type is exactly "Original" once carriage returns are removed and it is trimmed,
            // AckNo and FilledOn are kept. With several such rows, the last one read wins.
            TPITRMod1.strsql = "SELECT AckNo, FilledOn, Type FROM ReturnInfo25 WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "' UNION SELECT AckNo, FilledOn, Type FROM ReturnInfo WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            foreach (var rec in dt1.AsEnumerable())
            {
                if (Operators.CompareString(Strings.Trim(rec["Type"].ToString().Replace("\r", "")), "Original", false) == 0)
                {
                    strAckNo = rec["AckNo"].ToString();
                    strAckDate = rec["FilledOn"].ToString();
                }
            }
            dt1.Dispose();
            // blnNonAck is set when ITOptions has a DonotOpenAck row whose first match has a
            // KeyValue of exactly "True"; otherwise the flag is left as it was, not reset to
            // false.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 && Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString(), "True", false) == 0)
            {
                blnNonAck = true;
            }
            // The form date defaults to today's date in dd/MM/yyyy format.
            mskFormDate.Text = Strings.Format(DateAndTime.Now.Date, "dd/MM/yyyy");
        }
    }
}

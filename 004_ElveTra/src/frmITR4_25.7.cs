/*
 * Handlers for an income-tax return form that keep its grids, deduction boxes and source labels in
 * step with the user's choices. Data enters the form in one of three ways: from a saved JSON file
 * for the selected return type, from an external JSON file the user picks, or from the computation
 * tables through FillfromDataBase. Each load path runs ClearForm first. The health-insurance
 * TextChanged handlers apply caps in sequence: each box feeds a category total, and those totals
 * feed the overall eligible deduction. JSON generation writes the file, runs validation and then
 * shows one message built from several checks.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4_25 : Form
	{
		/// <summary>
		/// Writes strText into column 0 of the given row of the validation grid. Once the grid
		/// holds 50 or more rows, each call adds one more row. Below 50 rows it adds none, so
		/// IntRowNum must already be a valid row index.
		/// </summary>
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if (sprValidation_Sheet1.RowCount >= 50)
			{
				sprValidation_Sheet1.RowCount += 1;
			}
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
		
		/// <summary>
		/// The Load, KeyDown and FormClosing handlers are attached, and the DataTables are created,
		/// before InitializeComponent runs, so these tables are never null when the control events
		/// fire.
		/// </summary>
		public frmITR4_25()
		{
			FormClosing += frmITR4_FormClosing;
			KeyDown += frmITR4S_KeyDown;
			Load += frmITR4S_Load;
			dtAssesseeInfo = new DataTable();
			dtTaxDetails = new DataTable();
			intM = 0;
			dtBusCode = new DataTable();
			InitializeComponent();
		}
		
		/// <summary>
		/// Adds a row to the 44AE grid when the user tabs forward past the last cell, so entries
		/// can keep growing without a separate add button. Moving backward adds nothing.
		/// </summary>
		private void spr44AE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr44AE_Sheet1.RowCount += 1;
			}
		}
		
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			
			// While the form is still loading (blnLoadFormITR), only the acknowledgement fields
			// are refreshed and no file is imported. This keeps the load sequence from triggering
			// imports or prompts.
			if (!blnLoadFormITR)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// FileSystem.Dir returns an empty string when no file matches, so a non-empty
					// result means a saved JSON for this return type exists and is loaded in
					// preference to the computation.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							// Choosing Yes clears the form and then reloads everything from the
							// computation tables. Choosing No leaves the current data in place and
							// only relabels the source as original data.
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					// The return code is forced only for Revised and Defective returns.
					// Rectification and the Original/other types leave cboReturnCode as it was.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					ImportJSon(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
		}
		
		/// <summary>
		/// Runs when the section combo in the deduction grid closes. It reads the chosen section
		/// from column 0 and sets a hint note on column 1 of the same row. Any section not listed
		/// clears the note.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strsec = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			FarPoint.Win.Spread.SheetView sheet;
			
			if (Operators.CompareString(strsec, "80CCG", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
			}
			else if (Operators.CompareString(strsec, "80DD", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				// The sheet goes through a local variable because the helper takes it by ref, and
				// whatever the helper leaves in that variable is written back to
				// sprDeduction_Sheet1. The helper receives the row converted to short, so row
				// indexes must fit in a short.
				sheet = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("80DD", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else if (Operators.CompareString(strsec, "80DDB", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
				sheet = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("80DDB", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else if (Operators.CompareString(strsec, "80CCDEmployeeOrSE", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
			}
			else if (Operators.CompareString(strsec, "80CCDEmployer", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
			}
			else if (Operators.CompareString(strsec, "80U", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				sheet = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("80U", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
			}
		}
		
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			// The preventive check-up amount is capped at 5000 before it is added in. Then the
			// premium plus check-up total is capped at 25000. For example, a premium of 22000 with
			// a check-up of 6000 becomes 22000 + 5000 = 27000, which is shown as 25000.
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}
		
		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001)
			{
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			
			// The senior-citizen variant also adds medical expenditure and uses a cap of 50000
			// instead of 25000. Conversion.Val treats blank or non-numeric text as 0, so an empty
			// box contributes nothing.
			txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001)
			{
				txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}
		
		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001)
			{
				txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			
			// Same rule as the self-and-family case, applied to the parents' boxes: check-up
			// capped at 5000, and premium plus check-up capped at 25000.
			txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(txtParents.Text) >= 25001)
			{
				txtParents.Text = Conversions.ToString(25000);
			}
		}
		
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			
			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}
		
		/// <summary>
		/// Yes enables only the senior-citizen boxes for self and family, No enables only the
		/// regular ones, and any other text disables both sets. Each disabled box is reset to 0 so
		/// it adds nothing to the capped totals computed above.
		/// </summary>
		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				txtMedicalExpSlfFamSrCtzn.Enabled = true;
				
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				
				txtHealthInsPremSlfFam.Enabled = true;
				txtPrevHlthChckUpSlfFam.Enabled = true;
			}
			else
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
		}
		
		/// <summary>
		/// Parents' counterpart of the self-and-family flag handler. This handler acts only on Yes
		/// or No; any other value leaves the boxes as they are.
		/// </summary>
		private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = true;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
				txtMedicalExpParentsSrCtzn.Enabled = true;
				
				txtHlthInsPremParents.Enabled = false;
				txtPrevHlthChckUpParents.Enabled = false;
				
				txtHlthInsPremParents.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = false;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
				txtMedicalExpParentsSrCtzn.Enabled = false;
				
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
				
				txtHlthInsPremParents.Enabled = true;
				txtPrevHlthChckUpParents.Enabled = true;
			}
		}
		
		/// <summary>
		/// Adds the four category totals to get the eligible deduction. Any result above 100001 is
		/// replaced by 100000, so a sum of exactly 100001 stays as it is.
		/// </summary>
		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001)
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}
		}
		
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				// The wait cursor is reset only on the success path. If FillfromDataBase throws,
				// the catch block logs and reports the error without resetting the cursor. The
				// new-regime combos are disabled before the fill.
				this.Cursor = Cursors.WaitCursor;
				ClearForm();
				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;
				FillfromDataBase();
				this.Cursor = Cursors.Default;
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string strFormName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		
		private void FillHPInterestonBorrowedcapital()
		{
			DataTable dtHPIntOnBorrowedCap;
			
			// The query is built by string concatenation from the current assessee number and
			// assessment year held in TPITRMod1. It returns every loan row recorded for that
			// assessee and year.
			TPITRMod1.strsql = "Select InterestFrom,BankName,LoanACNo,LoanSanctionDate,LoanTotAmt,LoanOutStandingAmt,IntAmt From HPIntBorrowCap" + " WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dtHPIntOnBorrowedCap = Connect.GetTable(TPITRMod1.strsql);
			// Loan rows are copied only when the house-property interest box is positive and the
			// table is non-empty. Otherwise the grid is left unchanged.
			if (Conversion.Val(txtHpInterest.Text) > 0 && dtHPIntOnBorrowedCap.Rows.Count > 0)
			{
				for (short i = 0; i <= Conversions.ToShort(dtHPIntOnBorrowedCap.Rows.Count - 1); i++)
				{
					// The grid grows one row at a time as i reaches RowCount, so it always has
					// room for every loan row. Existing extra rows are not removed.
					if (i >= sprHPInterest_Sheet1.RowCount)
					{
						sprHPInterest_Sheet1.RowCount += 1;
					}
					sprHPInterest_Sheet1.Cells[i, 0].Text = dtHPIntOnBorrowedCap.Rows[i]["InterestFrom"].ToString();
					sprHPInterest_Sheet1.Cells[i, 1].Text = dtHPIntOnBorrowedCap.Rows[i]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[i, 2].Text = dtHPIntOnBorrowedCap.Rows[i]["LoanACNo"].ToString();
					// The sanction date is copied only if it parses as a date; otherwise that cell
					// keeps its previous text. Amounts pass through Conversion.Val, so a null or
					// non-numeric value is written as 0.
					if (Information.IsDate(dtHPIntOnBorrowedCap.Rows[i]["LoanSanctionDate"].ToString()))
					{
						sprHPInterest_Sheet1.Cells[i, 3].Text = dtHPIntOnBorrowedCap.Rows[i]["LoanSanctionDate"].ToString();
					}
					sprHPInterest_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(dtHPIntOnBorrowedCap.Rows[i]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(dtHPIntOnBorrowedCap.Rows[i]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dtHPIntOnBorrowedCap.Rows[i]["IntAmt"].ToString()));
				}
			}
			// The grid's change handler is called in every case, even when nothing was copied, so
			// the values that depend on the grid are recalculated.
			sprHPInterest_Change(null, null);
		}
		
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			TPITRMod1.strsql = "Select Revision from DatabaseVersion";
			// Reads Revision from DatabaseVersion and rounds it. A value above 10 shows a message
			// and stops before any dialog or file is created.
			if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null))) > 10)
			{
				MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Contoso Software Pvt Ltd - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
				return;
			}
			if (Connect.CheckFreeLicense(cboReturnCode.Text))
			{
				blnSave = false;
				SaveFileDialog SaveJsonFileDialog = new SaveFileDialog();
				// The dialog starts in the XMLFolder option folder only if that option exists and
				// the folder is present on disk. Otherwise the dialog's default folder is used.
				if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
				{
					SaveJsonFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
				}
				SaveJsonFileDialog.Filter = "Json files (*.json)|*.json|All files (*.*)|*.*";
				SaveJsonFileDialog.FilterIndex = 0;
				if (chkERI.Checked)
				{
					// With ERI checked, the file name is the PAN, then ITR-4_, then the first four
					// characters of strAY, then _N_0001. Otherwise it starts with the assessee
					// name and PAN, and uses a letter after ITR-4_ that depends on the return-type
					// index: R for 1, T for 2, C for 3 and none otherwise. That branch reads
					// dtAssesseeInfo row 0, so assessee info must already be loaded.
					SaveJsonFileDialog.FileName = txtPAN.Text + "_" + "ITR-4_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
				}
				else
				{
					if (cboReturnType.SelectedIndex == 1)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_R" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_T" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_C" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_" + Strings.Left(TPITRMod1.strAY, 4);
					}
				}
				if (SaveJsonFileDialog.ShowDialog() != DialogResult.Cancel)
				{
					TPITRMod1.strITRFile = SaveJsonFileDialog.FileName;
					// Any existing file at the chosen path is deleted before GenerateJson writes
					// to it, and validation then runs on the newly written file.
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
					{
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
					}
					GenerateJson(TPITRMod1.strITRFile);
					CheckJsonFileForValidation(1);
					string strMessage = "";
					double dblITROtherTDS = 0, dblITRBusinessTDS = 0;
					// Each check below assigns strMessage rather than appending to it, so when
					// several checks match only the last one is kept. Only the final regime note
					// is appended with +=.
					if (Conversion.Val(txtTotalIncome.Text) > 5000000)
					{
						strMessage = "If Total Income is greater than 50 Lakhs, then fill ITR-3/5." + "\r\n";
					}
					// The late-filing fee warning applies to an Original return with a code
					// starting with "12-", no 234F amount, and gross total income above the
					// threshold. The threshold is 300000 under the new regime and 250000
					// otherwise.
					if (blnNewTaxRegime)
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 300000 & Conversion.Val(txtInterest234F.Text) == 0)
						{
							strMessage = "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					else
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 250000 & Conversion.Val(txtInterest234F.Text) == 0)
						{
							strMessage = "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					if (Operators.CompareString(txtAadharId.Text, "", false) == 0 & Operators.CompareString(txtAadharNo.Text, "", false) == 0 & Operators.CompareString(cboStatus.Text, "Individual", false) == 0)
					{
						strMessage = "Part A Personal Information  -- Aadhaar Enrolment Id or Aadhar No. not entered." + "\r\n";
					}
					// Sums the TDS amount in column 5 for each non-empty row, sorted by the
					// income-head text in column 6. Rows with any other head text are ignored.
					for (short i = 0; i <= Conversions.ToShort(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1); i++)
					{
						if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Business / Profession", false) == 0)
						{
							object objectValue2 = sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value;
							dblITRBusinessTDS = dblITRBusinessTDS + Conversion.Val(RuntimeHelpers.GetObjectValue(objectValue2));
						}
						else if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Other Sources", false) == 0)
						{
							object objectValue3 = sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value;
							dblITROtherTDS = dblITROtherTDS + Conversion.Val(RuntimeHelpers.GetObjectValue(objectValue3));
						}
					}
					// Business TDS is compared with the sum of the gross receipts boxes and the
					// heavy-vehicle income box.
					if (dblITRBusinessTDS > Conversion.Val(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTO44ADA.Text) + Conversion.Val(txtPIncFrmHVehicles.Text)))
					{
						strMessage = "Gross Amount in TDS on Business Income is more than Gross Receipt from Business Income. In case of deemed income 44AE skip this Message." + "\r\n";
					}
					if (dblITROtherTDS > Conversion.Val(txtOtherIncom.Text))
					{
						strMessage = "Gross Amount in TDS on Other Sources should be not more than Gross Income from Other Sources." + "\r\n";
					}
					if (Conversion.Val(txtFinTotCapi.Text) == 0 & Conversion.Val(txtFinTotAsset.Text) == 0)
					{
						strMessage = "Financial Particulars of the Business in Business Details is entered Zero (0).";
					}
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strMessage += "#.Old Tax Regime not applicable if Return filing after due date.";
					}
					if (Operators.CompareString(strMessage, "", false) != 0)
					{
						Interaction.MsgBox(strMessage);
					}
				}
			}
		}
		
		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog OpenJSONFileDialog = new OpenFileDialog();
				OpenJSONFileDialog.DefaultExt = ".json";
				OpenJSONFileDialog.Filter = "Json File (*.json)|*.json";
				// Cancelling the dialog returns before ClearForm, so the form keeps its current
				// data. A successful import shows the button for saving the imported data to the
				// computation.
				if (OpenJSONFileDialog.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}
				ClearForm();
				ImportJSon(OpenJSONFileDialog.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				btnSaveToComputation.Visible = true;
			}
			catch (Exception exx)
			{
				ProjectData.SetProjectError(exx);
				string strFormName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
	}
}

/*
 * Lets the user load, fill, check and export an ITR-4 return on a form built from FarPoint Spread
 * sheets and text boxes. Choosing a return type builds one saved-file path per type. The saved
 * JSON for that type is imported if it exists; otherwise, for revised, rectification and defective
 * returns, the user may refill from the computation database. Text-box handlers cap the
 * health-insurance amounts and roll them up into one eligible total. JSON export checks a usage
 * counter and a license test, writes the file, validates it, then shows one combined warning.
 * Shared module state in TPITRMod1 (DBPath, intAssesseeNo, strAY, strsql, strITRFile) links these
 * steps.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4U_25 : Form
	{
		/// <summary>
		/// Puts strText in column 0 of the validation sheet at row IntRowNum. Once the sheet has 50
		/// or more rows, each call first adds one row, so a sheet of 50 rows becomes 51 before the
		/// write; below 50 rows the row count is left unchanged.
		/// </summary>
		private void WriteErrorFile(int IntRowNum, string strText)
		{

			if (sprValidation_Sheet1.RowCount >= 50)
			{
				FarPoint.Win.Spread.SheetView s = sprValidation_Sheet1;
				FarPoint.Win.Spread.SheetView _with1 = s;
				_with1.RowCount = _with1.RowCount + 1;
			}
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
		/// <summary>
		/// Hooks the closing, key and load handlers and sets up empty data tables before
		/// InitializeComponent builds the controls. dtAssesseeInfo starts with no rows, but
		/// PicGenerateJson_Click reads its Rows[0], so it must be filled before a non-ERI export.
		/// </summary>
		public frmITR4U_25()
		{
			FormClosing += frmITR4_FormClosing;
			KeyDown += frmITR4S_KeyDown;
			Load += frmITR4S_Load;
			blnDoNotRoundChallan = false;
			dtAssesseeInfo = new DataTable();
			dtTaxDetails = new DataTable();
			intM = 0;
			dtBusCode = new DataTable();
			InitializeComponent();
		}
		/// <summary>
		/// When the user moves forward past the sheet's edge, one row is appended so entry in the
		/// 44AE grid can go on without a fixed row limit.
		/// </summary>
		private void spr44AE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView s = spr44AE_Sheet1;
				FarPoint.Win.Spread.SheetView _with5 = s;
				_with5.RowCount = _with5.RowCount + 1;
			}
		}
		/// <summary>
		/// Builds four saved-return paths under DBPath\ITR from "ITR-4S", the assessee number and
		/// strAY, with suffix R (revised), I (intimation), D (defective) or none (original). For
		/// assessee 7 the revised path ends in "ITR-4S 7 " + strAY + "R". The acknowledgement
		/// fields are refreshed on every call, including during form load.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			// While blnLoadFormITR is set, only the paths and acknowledgement fields change;
			// nothing is imported and no prompt is shown.
			if (!blnLoadFormITR)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{

					// FileSystem.Dir returns an empty string when no normal file matches, so a
					// non-empty result means a saved revised return exists and is loaded instead
					// of the computation data.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						// Open Revise if File Exist
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						// Declining keeps whatever the form already holds and only marks it as the
						// original data. Accepting clears the form and runs the same fill as the
						// computation button.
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
					// Set after either branch, so a Revised selection always ends with this return
					// code whether data came from file, computation or the existing form.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{

					// Shown on every switch to Rectification. Unlike the Revised and Defective
					// branches, this branch leaves cboReturnCode unchanged.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						// Saved intimation data is marked blue, while saved revised, defective and
						// original data is marked red.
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
					// The defective branch mirrors the revised one but reads the D-suffixed file
					// and sets the 139(9) return code.
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else
				{
					// For Original or any other type there is no prompt: a saved file is imported
					// if present; otherwise only the label changes and the form is not filled.
					if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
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
		}



		/// <summary>
		/// After a section is picked in column 0 of the deduction sheet, a hint note is put on
		/// column 1; an unknown or empty section clears the note. For 80DD, 80DDB and 80U,
		/// Set80ComboCellTypeText also receives the row and the sheet by ref, and the sheet field
		/// is assigned back because the helper may replace it. Conversions.ToShort throws
		/// OverflowException for rows above 32767.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strCellText = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			// A null cell text is treated as "", which falls to the default case and clears the
			// note.
			switch (strCellText ?? "")
			{
				case "80CCG":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
						break;
					}

				case "80DD":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
						string strMtx = "80DD";
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				case "80DDB":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
						string strMtx = "80DDB";
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				case "80CCDEmployeeOrSE":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
						break;
					}

				case "80CCDEmployer":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
						break;
					}

				case "80U":
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
						string strMtx = "80U";
						short row = Conversions.ToShort(e.Row);
						FarPoint.Win.Spread.SheetView s = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(strMtx, row, ref s);
						sprDeduction_Sheet1 = s;
						break;
					}

				default:
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
						break;
					}
			}
		}

		/// <summary>
		/// Caps the preventive check-up at 5000 once it reaches 5001, then sums it with the premium
		/// and caps the total at 25000. Example: premium 23000 and check-up 6000 give check-up 5000
		/// and total 28000, shown as 25000. Conversion.Val reads the leading number of the text, so
		/// blank or non-numeric text counts as 0.
		/// </summary>
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		/// <summary>
		/// Senior-citizen version: the sum also includes medical expenditure and is capped at
		/// 50000. Example: 30000 + 4000 + 20000 = 54000, shown as 50000.
		/// </summary>
		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		/// <summary>
		/// Parents' version of the same rule: check-up capped at 5000, premium plus check-up capped
		/// at 25000.
		/// </summary>
		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(txtParents.Text) >= 25001.0)
			{
				txtParents.Text = Conversions.ToString(25000);
			}
		}

		/// <summary>
		/// Senior-citizen parents: premium, check-up (capped at 5000) and medical expenditure
		/// summed and capped at 50000.
		/// </summary>
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		/// <summary>
		/// Only one of the self/family box groups is usable at a time. "Yes" enables the senior
		/// boxes and zeroes the non-senior ones, "No" does the reverse, and any other text disables
		/// and zeroes both groups.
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
		/// Same switch for parents, but only for "Yes" and "No"; any other text leaves the parents'
		/// boxes as they are.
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
		/// Adds the four category totals into the eligible deduction; a sum above 100001 is
		/// replaced by 100000. Example: 25000 + 50000 + 25000 + 50000 = 150000, shown as 100000.
		/// </summary>
		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}

		}

		/// <summary>
		/// Clears the form, disables both regime combos, reloads everything from the database
		/// through FillfromDataBase and marks the label. Callers pass null sender and args, which
		/// this handler never reads.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				Cursor = Cursors.WaitCursor;
				ClearForm();

				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;

				FillfromDataBase();
				Cursor = Cursors.Default;


				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}

			catch (Exception _ex)
			{
				// The exception is stored in the VB runtime's error state before ClsError logs and
				// reports it under the procedure name, and the state is cleared afterwards.
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;

				string strProcName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Loads the loan-interest rows for the current assessee and AY. The AY has its single
		/// quotes doubled before it goes into the SQL, and the assessee number is an integer. The
		/// grid is filled only when the house-property interest box is above 0 and rows exist.
		/// </summary>
		private void FillHPInterestonBorrowedcapital()
		{
			TPITRMod1.strsql = "Select InterestFrom,BankName,LoanACNo,LoanSanctionDate,LoanTotAmt,LoanOutStandingAmt,IntAmt From HPIntBorrowCap " + "WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			DataTable dtHPInt = Connect.GetTable(TPITRMod1.strsql);
			if (Conversion.Val(txtHpInterest.Text) > 0.0 && dtHPInt.Rows.Count > 0)
			{
				short i;
				// The loop counter is a short, so more than 32767 rows would make
				// Conversions.ToShort throw.
				var loopTo = Conversions.ToShort((dtHPInt.Rows.Count - 1));
				for (i = 0; i <= loopTo; i = Conversions.ToShort(i + 1))
				{
					// The grid gains one row whenever the data row index reaches its current row
					// count, so every fetched row gets a grid row.
					if (i >= sprHPInterest_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView s = sprHPInterest_Sheet1;
						FarPoint.Win.Spread.SheetView _with9 = s;
						_with9.RowCount = _with9.RowCount + 1;
					}
					sprHPInterest_Sheet1.Cells[i, 0].Text = dtHPInt.Rows[i][0].ToString();
					sprHPInterest_Sheet1.Cells[i, 1].Text = dtHPInt.Rows[i][1].ToString();
					sprHPInterest_Sheet1.Cells[i, 2].Text =dtHPInt.Rows[i][2].ToString();
					// The sanction date is copied only if it parses as a date; otherwise column 3
					// keeps its previous text.
					if (Information.IsDate(dtHPInt.Rows[i][3].ToString()))
						sprHPInterest_Sheet1.Cells[i, 3].Text =dtHPInt.Rows[i][3].ToString();
					// Amount columns pass through Val, so null or non-numeric database values show
					// as 0.
					sprHPInterest_Sheet1.Cells[i, 4].Text =Conversions.ToString(Conversion.Val(dtHPInt.Rows[i][4].ToString()));
					sprHPInterest_Sheet1.Cells[i, 5].Text =Conversions.ToString(Conversion.Val(dtHPInt.Rows[i][5].ToString()));
					sprHPInterest_Sheet1.Cells[i, 6].Text =Conversions.ToString(Conversion.Val(dtHPInt.Rows[i][6].ToString()));
				}
			}

			// Called even when nothing was filled, so totals tied to the grid are recomputed in
			// every case.
			sprHPInterest_Change(null, null);
		}

		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			TPITRMod1.strsql = "Select Revision from DatabaseVersion";
			// When the stored Revision count rounds to more than 10, a message is shown and no
			// file is produced.
			if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
			{
				MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License" + " Version Contact Example Vendor - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
				return;
			}

			// The export runs only when CheckFreeLicense accepts the current return code;
			// otherwise the click does nothing.
			if (Connect.CheckFreeLicense(cboReturnCode.Text))
			{
				blnSave = false;
				SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
				if (TPITRMod1.dtOption.Rows.Count > 0)
				{
					// The dialog starts in the folder stored under option key XMLFolder, but only
					// if that folder exists.
					if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
					{
						if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
						{
							SaveFileDialog1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
						}
					}
				}

				SaveFileDialog1.Filter = "Json files (*.json)|*.json|All files (*.*)|*.*";
				SaveFileDialog1.FilterIndex = 0;
				// ERI names are PAN_ITR-4_ + the first four characters of strAY + _N_0001. Other
				// names start with the trimmed assessee name and PAN, and the return-type index 1,
				// 2 or 3 adds R, T or C before the year part.
				if (chkERI.Checked)
				{
					SaveFileDialog1.FileName = txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
				}
				else
				{
					if (cboReturnType.SelectedIndex == 1)
					{
						SaveFileDialog1.FileName = Strings.Trim( dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_R" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_T" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_C" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4);
					}
				}

				if (SaveFileDialog1.ShowDialog() != DialogResult.Cancel)
				{
					TPITRMod1.strITRFile = SaveFileDialog1.FileName;
					// Any existing file at the chosen path is deleted before GenerateJson writes
					// it, and validation then runs on the new file.
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
					{
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
					}
					GenerateJson(TPITRMod1.strITRFile);
					CheckJsonFileForValidation(1);

					// The checks below only collect warnings into one message. The JSON file is
					// already written and is kept whatever they find.
					string strMessage = "";
					if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
					{
						strMessage = Conversions.ToString(strMessage + "If Total Income is greater than 50 Lakhs, then fill ITR-3/5.\r\n");
					}

					// For original returns with a return code starting "12-" and no 234F fee, the
					// income threshold is 300000 under the new regime and 250000 under the old
					// one.
					if (blnNewTaxRegime)
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 300000.0 && Conversion.Val(txtInterest234F.Text) == 0.0)
						{
							strMessage = Conversions.ToString(strMessage + "Return Filed after due date and Fee u/s 234F is not paid.\r\n");
						}
					}
					else if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 250000.0 && Conversion.Val(txtInterest234F.Text) == 0.0)
					{
						strMessage = Conversions.ToString(strMessage + "Return Filed after due date and Fee u/s 234F is not paid.\r\n");
					}

					if (Operators.CompareString(txtAadharId.Text, "", false) == 0 & Operators.CompareString(txtAadharNo.Text, "", false) == 0 & Operators.CompareString(cboStatus.Text, "Individual", false) == 0)
					{
						strMessage = Conversions.ToString(strMessage + "Part A Personal Information  -- Aadhaar Enrolment Id or Aadhar No. not entered.\r\n");
					}

					double dblTDSBusiness = 0.0;
					double dblTDSOther = 0.0;

					// Sums TDS amounts (column 5) by income head (column 6) across non-empty rows;
					// rows with any other head text are ignored.
					var loopTo1 = Conversions.ToShort((sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
					for (short i = 0; i <= loopTo1; i = Conversions.ToShort(i + 1))
					{
						if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text,"from Business / Profession", false) == 0)
						{
							dblTDSBusiness = dblTDSBusiness + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value);
						}
						else if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Other Sources", false) == 0)
						{
							dblTDSOther = dblTDSOther + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value);
						}
					}

					// Business TDS is compared with the combined gross receipts from the accounts,
					// other, 44ADA and goods-vehicle boxes.
					if (dblTDSBusiness > Conversion.Val(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTO44ADA.Text) + Conversion.Val(txtPIncFrmHVehicles.Text)))
					{
						strMessage = Conversions.ToString(strMessage + "Gross Amount in TDS on Business Income is more than Gross Receipt from Business Income. In case of deemed income 44AE skip this Message.\r\n");
					}

					if (dblTDSOther > Conversion.Val(txtOtherIncom.Text))
					{
						strMessage = Conversions.ToString(strMessage + "Gross Amount in TDS on Other Sources should be not more than Gross Income from Other Sources.\r\n");
					}

					// Warns only when both total capital and total assets are zero.
					if (Conversion.Val(txtFinTotCapi.Text) == 0.0 & Conversion.Val(txtFinTotAsset.Text) == 0.0)
					{
						strMessage = Conversions.ToString(strMessage + "Financial Particulars of the Business in Business Details is entered Zero (0).");
					}

					// Matches any return code starting "12", with or without the dash used in the
					// checks above.
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strMessage = Conversions.ToString(Operators.ConcatenateObject(strMessage, "#.Old Tax Regime not applicable if Return filing after due date."));
					}

					if (Operators.CompareString(strMessage, "", false) != 0)
					{
						Interaction.MsgBox(strMessage,MsgBoxStyle.OkOnly);
					}
				}
			}
		}

		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
				OpenFileDialog1.DefaultExt = ".json";
				OpenFileDialog1.Filter = "Json File (*.json)|*.json";
				// Cancelling returns before ClearForm, so the current data is kept.
				if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
					return;
				// The form is cleared before import so no old values mix with the file's values.
				// btnSaveToComputation is shown only after a successful import.
				ClearForm();
				ImportJSon(OpenFileDialog1.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				btnSaveToComputation.Visible = true;
			}
			catch (Exception _ex)
			{
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;
				string strProcName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}



	}
}

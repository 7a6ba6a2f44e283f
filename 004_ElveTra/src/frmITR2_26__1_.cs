/*
 * Sets up the ITR-2 return form: function keys F2 to F11 run the toolbar click handlers, and the
 * load handler gets the form ready before the user sees it. Loading puts state and country
 * drop-down lists into many grid columns and reads tax details, assessee info, options and the tax
 * regime from the database. It then fills the form from a saved JSON return file if one exists,
 * and from computation data otherwise. blnLoadFormITR is true while this filling runs and is set
 * false after it.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
		/// <summary>
		/// Each key from F2 to F11 calls one click handler and passes the key event as its event
		/// args. Any other key does nothing.
		/// </summary>
		private void frmITR2_KeyDown(object sender, KeyEventArgs e)
		{
			KeyEventArgs e2 = e;
			if (e2.KeyCode == Keys.F2)
			{
				PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F3)
			{
				PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F4)
			{
				PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F5)
			{
				PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F6)
			{
				PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F7)
			{
				picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F8)
			{
				PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F9)
			{
				PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F10)
			{
				PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e2.KeyCode == Keys.F11)
			{
				PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void frmITR2_Load(object sender, EventArgs e)
		{
			// Both regime combo boxes start disabled, and nothing in this method enables them
			// again.
			cboNewTaxRegime.Enabled = false;
			cboOutNewTax.Enabled = false;
			base.MdiParent = ElveTra.My.MyProject.Forms.frmMain;
			base.WindowState = FormWindowState.Maximized;
			// The flag is set before any control is filled and cleared only after the saved or
			// computed data is in, so the whole fill runs with it true.
			blnLoadFormITR = true;
			TPITRMod1.AddExemptIteminList();
			// cboCivilCode's default is chosen by position, so reordering its items changes which
			// entry is preselected.
			cboCivilCode.SelectedIndex = 1;
			// The assessment year is the first four characters of strAY, so "2026-27" gives
			// "2026".
			strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
			cboReturnType.SelectedIndex = 0;
			cboState.Items.AddRange(TPITRMod1.arrStateList);
			cboState1.Items.AddRange(TPITRMod1.arrStateList);
			FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
			// FillEmployerCategory takes the sheet by ref, so a local copy is passed in and
			// whatever comes back is assigned to the field.
			FarPoint.Win.Spread.SheetView sheetView = sprSalary_Sheet1;
			clsITRItems.FillEmployerCategory(ref sheetView, 13);
			sprSalary_Sheet1 = sheetView;
			// One cell type holding the state list is shared by the salary, donation, asset, house
			// property and buyer grids. In the house property grid it is set on a row, not a
			// column. Editable lets a user type a value that is not in the list, and MaxDrop shows
			// ten items at a time.
			comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
			comboBoxCellType.Items = TPITRMod1.arrStateList;
			comboBoxCellType.MaxDrop = 10;
			comboBoxCellType.ListOffset = 0;
			comboBoxCellType.ListWidth = 0;
			comboBoxCellType.Editable = true;
			sprSalary_Sheet1.Columns[16].CellType = comboBoxCellType;
			spr80GA_Sheet1.Columns[3].CellType = comboBoxCellType;
			spr80GB_Sheet1.Columns[3].CellType = comboBoxCellType;
			spr80GC_Sheet1.Columns[3].CellType = comboBoxCellType;
			spr80GD_Sheet1.Columns[3].CellType = comboBoxCellType;
			spr80GGA_Sheet1.Columns[4].CellType = comboBoxCellType;
			sprImmovableAsset_Sheet1.Columns[6].CellType = comboBoxCellType;
			sprHouseProperty_Sheet1.Rows[2].CellType = comboBoxCellType;
			sprLTCGBuyer_Sheet1.Columns[8].CellType = comboBoxCellType;
			sprSTCGBuyer_Sheet1.Columns[8].CellType = comboBoxCellType;
			// A new instance is made for the country list so the state columns above keep their
			// own items.
			comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
			comboBoxCellType.Items = TPITRMod1.arrCountryList;
			comboBoxCellType.MaxDrop = 10;
			comboBoxCellType.ListOffset = 0;
			comboBoxCellType.ListWidth = 0;
			comboBoxCellType.Editable = true;
			sprITR2SchdFSI_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchdTR_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprSchITR2FAA_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprSchITR2FA2_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprSchITR2FA3_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprSchITR2FA4_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAB_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAC_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAD_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAF_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAG_Sheet1.Columns[0].CellType = comboBoxCellType;
			sprITR2SchFAE_Sheet1.Columns[10].CellType = comboBoxCellType;
			sprSTCG2_Sheet1.Columns[2].CellType = comboBoxCellType;
			sprDeduct8_Sheet1.Columns[2].CellType = comboBoxCellType;
			sprOS2_Sheet1.Columns[2].CellType = comboBoxCellType;
			sprImmovableAsset_Sheet1.Columns[7].CellType = comboBoxCellType;
			sprBankForeign_Sheet1.Columns[3].CellType = comboBoxCellType;
			sprHouseProperty_Sheet1.Rows[20].CellType = comboBoxCellType;
			sprEmtDTAA_Sheet1.Columns[2].CellType = comboBoxCellType;
			cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);
			// The 89A country list gets its own cell type and keeps the default drop-down
			// settings.
			comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
			comboBoxCellType.Items = clsITRItems.arr89ACountryList;
			sprOS89A_Sheet1.Columns[0].CellType = comboBoxCellType;
			sheetView = sprBfCfLosses_Sheet1;
			TPITRMod1.PopulateAYInBFLosses(ref sheetView);
			sprBfCfLosses_Sheet1 = sheetView;
			// TextBackColor takes a Control by ref, so Panel1 goes through a Control local and is
			// cast back to Panel.
			Control parent = Panel1;
			TPITRMod1.TextBackColor(ref parent);
			Panel1 = (Panel)parent;
			// DoEvents lets pending paint and input messages run before the database reads start.
			Application.DoEvents();
			// The assessee number goes into the SQL as a bare number and the AY as a quoted
			// string. TPITRMod1.dtOption is read again at the end of this method to check the
			// DonotOpenAck option.
			TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "";
			dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "Select * from ITOptions";
			TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
			TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			// Only an exact, case-sensitive match on "NewRegime" sets the flag. Any other text,
			// including other casing, leaves it false.
			if (Operators.CompareString(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString(), "NewRegime", TextCompare: false) == 0)
			{
				blnNewTaxRegime = true;
			}
			else
			{
				blnNewTaxRegime = false;
			}
			TPITRMod1.GetSharedFolderPath();
			strITRName = "ITR-2";
			// The default saved-return path is DBPath\ITR\ITR-2 <assessee no> <AY>, with no
			// extension. For assessee 15 and AY 2026-27 that gives "...\ITR\ITR-2 15 2026-27".
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			FillITRDetails("");
			ClearForm();
			// In import mode, First() throws if ImportXML holds no .json file. After the import is
			// saved to computation, EndApp ends the application, so the rest of this method never
			// runs.
			if (TPITRMod1.blnImportITR)
			{
				DirectoryInfo directoryInfo = new DirectoryInfo(Application.StartupPath + "\\ImportXML");
				FileInfo fileInfo = directoryInfo.GetFiles("*.json").First();
				blnLoadFormITR = true;
				ImportFromJson(fileInfo.FullName);
				btnSaveToComputation_Click(null, null);
				ProjectData.EndApp();
			}
			cboReturnType.Text = "Original";
			// When storing in the database is on and a stored ITR2 file is available, its path
			// replaces the default path.
			if (TPITRMod1.blnSaveinDB)
			{
				clsSaveXMLtoDB clsSaveXMLtoDB = new clsSaveXMLtoDB();
				clsSaveXMLtoDB.OpenDBfiles("ITR2", ".Json");
				if (clsSaveXMLtoDB.isfileAvailable)
				{
					streReturnFile = clsSaveXMLtoDB.sFilePath;
				}
			}
			// FileSystem.Dir returns an empty string when no file matches. A non-empty result
			// means the saved file exists, so it is imported and the label turns red.
			if (Operators.CompareString(FileSystem.Dir(streReturnFile), "") != 0)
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
				// Each tab page goes through a local by ref to have its text back colours set. The
				// reference that comes back is discarded, unlike the Panel1 call above.
				foreach (Control item in TabControl1.TabPages)
				{
					parent = item;
					Control parent2 = parent;
					TPITRMod1.TextBackColor(ref parent2);
					_ = parent2;
				}
				// The handler is attached only when filling from computation, and only after the
				// return type was set to "Original" above, so that assignment does not reach it
				// through this subscription.
				cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
			}
			blnLoadFormITR = false;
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
			Version version = Assembly.GetExecutingAssembly().GetName().Version;
			int val = version.Major;
			string text = val.ToString();
			version = Assembly.GetExecutingAssembly().GetName().Version;
			int val2 = version.Minor;
			string text2 = val2.ToString();
			version = Assembly.GetExecutingAssembly().GetName().Version;
			int val3 = version.Revision;
			string text3 = val3.ToString();
			string text4 = text.ToString() + "." + text2 + "." + text3;
			// Trim removes only outer spaces. A blank middle name leaves two spaces inside, so
			// "A", "" and "B" give "A  B".
			ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + text4.ToString();
			// The e-filing password is taken from the first assessee row only when none is set
			// yet.
			if (Operators.CompareString(strefilingPwd, "") == 0 && dtAssesseeInfo.Rows.Count > 0)
			{
				DataRow dataRow = dtAssesseeInfo.Rows[0];
				strefilingPwd = dataRow["eFilePwd"].ToString();
			}
			// UNION drops duplicate rows across the two return-info tables.
			TPITRMod1.strsql = "SELECT AckNo, FilledOn, Type FROM ReturnInfo25 WHERE AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY='" + TPITRMod1.strAY + "' UNION SELECT AckNo, FilledOn, Type FROM ReturnInfo WHERE AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY='" + TPITRMod1.strAY + "'";
			dt1 = new DataTable();
			dt1 = Connect.GetTable(TPITRMod1.strsql);
			checked
			{
				// For an empty result num is -1, so the loop does not run and the acknowledgement
				// fields keep their earlier values.
				int num = dt1.Rows.Count - 1;
				for (int i = 0; i <= num; i++)
				{
					// Type is compared after removing carriage returns and trimming. If several
					// rows are "Original", the last matching row in the result wins.
					if (Operators.CompareString(Strings.Trim(dt1.Rows[i]["Type"].ToString().Replace("\r", "")), "Original") == 0)
					{
						strAckNo = dt1.Rows[i]["AckNo"].ToString();
						strAckDate = dt1.Rows[i]["FilledOn"].ToString();
					}
				}
			}
			dt1.Dispose();
			// blnNonAck is set only when a DonotOpenAck option row exists with KeyValue exactly
			// "True". It is never set false here, so an earlier true value stays.
			if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 && Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString(), "True") == 0)
			{
				blnNonAck = true;
			}
			// The form date defaults to today's date in dd/MM/yyyy format.
			mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
		}
	}
}

/*
 * Handles the ITR-2 return form's function-key shortcuts and its startup. Pressing F2 to F11 runs
 * the matching toolbar click handler. Loading the form puts state and country dropdown cells into
 * many grid columns, reads the assessee's tax details, options and tax-regime choice, and builds
 * the saved-return file path. The form is then filled either from a saved JSON return, when that
 * file exists, or from the computation database. In import mode it instead imports the first JSON
 * file it finds, saves it to the computation and ends the application. blnLoadFormITR stays true
 * while loading runs and is cleared once the fill is done.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// Each key from F2 through F11 forwards the sender and the key event arguments to exactly
        /// one click handler, because the branches form an else-if chain. Any other key, including
        /// F1 and F12, does nothing.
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
        /// Startup handler for the form. The attribute stops the JIT from inlining or optimising
        /// this method. The statements below run strictly in order: grid setup, data reads,
        /// choosing the fill source, then captions and acknowledgement details.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void frmITR2_Load(object sender, EventArgs e)
        {
            // Both tax-regime combo boxes start disabled, whatever the regime flag read later
            // turns out to be.
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
            WindowState = FormWindowState.Maximized;
            // This flag stays true until the fill is finished further down. The import branch sets
            // it again just before importing.
            blnLoadFormITR = true;
            TPITRMod1.AddExemptIteminList();
            cboCivilCode.SelectedIndex = 1;
            // Keeps the first four characters of strAY, so a value such as "1234-56" gives "1234".
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            cboReturnType.SelectedIndex = 0;
            cboState.Items.AddRange(TPITRMod1.arrStateList);
        // The sheet is copied into a local so that it can be passed by ref. It is then assigned
        // back in case the helper replaced it. Column index 13 is passed through unchanged.
        FarPoint.Win.Spread.SheetView sprSalary_Sheet2 = sprSalary_Sheet1;
            clsITRItems.FillEmployerCategory(ref sprSalary_Sheet2, 13);
            sprSalary_Sheet1 = sprSalary_Sheet2;
            // One editable dropdown cell type holding the state list is shared by every column
            // assigned below. MaxDrop limits the open list to 10 visible rows, and Editable lets
            // the user type a value as well as pick one.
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
            // On the house-property grid the state list goes on row 2 rather than on a column, and
            // that grid's row 20 gets the country list further down.
            sprHouseProperty_Sheet1.Rows[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprLTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprSTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            // A second shared dropdown, built the same way but filled with the country list, used
            // for foreign-asset, DTAA and relief columns.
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
            // The plain combo box takes the same country array as the grid cells.
            cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);

            // A third cell type uses clsITRItems.arr89ACountryList instead of the general country
            // list. Only its Items are set, so its other settings stay at their defaults, and it
            // applies only to column 0 of sprOS89A.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType3 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType3.Items = clsITRItems.arr89ACountryList;
            sprOS89A_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType3;

            // Same by-ref copy pattern as above: the assessment years are written into the
            // brought-forward losses grid through a local copy, which is then stored back.
            FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet2 = sprBfCfLosses_Sheet1;
            TPITRMod1.PopulateAYInBFLosses(ref sprBfCfLosses_Sheet2);
            sprBfCfLosses_Sheet1 = sprBfCfLosses_Sheet2;
            // Panel1 is passed through a Control variable because the helper takes a ref Control.
            // The result is cast back to Panel.
            Control control = Panel1;
            TPITRMod1.TextBackColor(ref control);
            Panel1 = (Panel)control;
            // Lets pending window messages run, so the form can paint before the database reads
            // that follow.
            Application.DoEvents();
            // Reads the tax details for the current assessee and assessment year, the assessee
            // record and the ITOptions table. The options table is stored in the shared
            // TPITRMod1.dtOption, which is checked again at the end of loading.
            TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from ITOptions";
            TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

            // The regime flag becomes true only when TaxRegimeApp equals "NewRegime" exactly,
            // compared case-sensitively. Any other value gives false.
            if (Operators.CompareString(RuntimeHelpers.GetObjectValue(Connect.Getsqlvalue(TPITRMod1.strsql)).ToString(), "NewRegime", false) == 0)
            {
                blnNewTaxRegime = true;
            }
            else
            {
                blnNewTaxRegime = false;
            }

            TPITRMod1.GetSharedFolderPath();
            strITRName = "ITR-2";
            // Builds the saved-return path, which has no extension. For assessee 17 and strAY "X"
            // it is DBPath + "\ITR\ITR-2 17 X". GetSharedFolderPath is called just before DBPath
            // is read.
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            // The ITR details are filled first and the form is cleared afterwards.
            FillITRDetails("");
            ClearForm();
            
            // Import mode takes the first *.json file in the ImportXML folder under the startup
            // path. First() throws InvalidOperationException when that folder has no such file.
            // After importing, the data is saved to the computation with null arguments and EndApp
            // ends the application, so the rest of this method does not run in this mode.
            if (TPITRMod1.blnImportITR)
            {
                var dInfo = new System.IO.DirectoryInfo(Application.StartupPath + @"\ImportXML");
                var files = dInfo.GetFiles("*.json").First();
                blnLoadFormITR = true;
                ImportFromJson(files.FullName);
                btnSaveToComputation_Click(null, null);
                ProjectData.EndApp();
            }

            // The return type is set before the fill source is chosen. The change handler is only
            // attached later, on the computation path.
            cboReturnType.Text = "Original";
            // When returns are kept in the database, the helper looks for an ITR2 ".Json" file,
            // and the path it reports replaces streReturnFile only if that file is available.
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
            // Dir returns an empty string when no file matches. A non-empty result means a saved
            // return exists, so the form is loaded from it and the red label marks saved data.
            // Otherwise the bank, salary, house-property and other-source data come from the
            // computation tables, under a blue label.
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
                    // This is a hand-written foreach over the tab pages that applies the
                    // background colour helper to each one. The finally block disposes the
                    // enumerator if it is disposable.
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
                // The return-type change handler is attached only on the computation path, after
                // the "Original" text was already set, so that assignment does not trigger it. On
                // the saved-data path this method does not attach it.
                cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
            }
            blnLoadFormITR = false;
            // Each grid's Tag holds a descriptive caption for that schedule.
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
            // The main window caption combines the assessment year, the full name and the version.
            // Trim removes only outer spaces, so an empty middle name leaves a double space
            // between the first and last names.
            ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + appVersion.ToString();
            
            // The e-filing password is taken from the first assessee row only when none is set yet
            // and at least one row exists.
            if (Operators.CompareString(strefilingPwd, "", false) == 0 && dtAssesseeInfo.Rows.Count > 0)
            {
                var dtRow = dtAssesseeInfo.Rows[0];
                strefilingPwd = dtRow["eFilePwd"].ToString();
            }

            // UNION merges acknowledgement rows from both return tables and drops exact
            // duplicates. Each row whose Type is "Original", after removing carriage returns and
            // trimming, overwrites strAckNo and strAckDate, so the last such row wins. With no
            // such row, both values are left as they were.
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
            // blnNonAck is set to true only when ITOptions has a DonotOpenAck row whose KeyValue
            // is exactly "True". Otherwise it is left unchanged, not reset to false.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 && Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString(), "True", false) == 0)
            {
                blnNonAck = true;
            }
            // The date field shows today's date in dd/MM/yyyy form.
            mskFormDate.Text = Strings.Format(DateAndTime.Now.Date, "dd/MM/yyyy");
        }
    }
}

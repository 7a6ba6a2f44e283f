/*
 * Prepares this form when it loads, then fills it either from a saved JSON return or from the
 * computation tables for TPITRMod1.intAssesseeNo and TPITRMod1.strAY. ITR1_Load reads
 * dtTaxDetails, dtAssesseeInfo and TPITRMod1.dtOption before choosing a path, and the fill methods
 * on the computation path read these shared tables, so those queries must run first.
 * FillFromDataBase calls the fill methods in a fixed order and then copies preparer and
 * intermediary details from the options. Several fills add to the current text box values and grow
 * grids row by row, so they expect a freshly created form. TPITRMod1.strsql is a shared field that
 * is overwritten before each query, and failures are passed to ClsError.LogError and
 * ClsError.ReportErrors with a function name and are not rethrown.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Load handler that sets up lists and grid cells, loads the shared tables, picks the
        /// source of the data (import folder, saved return or computation), and then sets the
        /// captions, acknowledgement data and default form date.
        /// </summary>
        private void ITR1_Load(object sender, EventArgs e)
        {
            // Any exception ends in the catch below, which skips the reset of blnFormLoad at the
            // end of the block, so the flag stays true after a failed load.
            try
            {
                // Stays true until the end of a successful load.
                blnFormLoad = true;
                WindowState = FormWindowState.Maximized;
                // Keeps the first four characters, e.g. "2025-26" gives "2025".
                strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
                // Runs before either fill path below, both of which look sources up in
                // TPITRMod1.DicExemptItemList.
                TPITRMod1.AddExemptIteminList();
                // TextBackColor takes its argument by ref, so the panel is passed through a local
                // Control variable; the same local is reused for each tab page further down.
                Control control = _Panel1;
                TPITRMod1.TextBackColor(ref control);
                // Each tab page scrolls on its own, so long pages stay usable in the maximized
                // window.
                foreach (TabPage tp in ITRTab.TabPages)
                    tp.AutoScroll = true;
                cboState.Items.AddRange(TPITRMod1.arrStateList);

                // One combo cell type object serves all five donation grids, so each lists the
                // same states as cboState; MaxDrop lets the drop-down show up to ten entries at
                // once.
                var cboType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                cboType.Items = TPITRMod1.arrStateList;
                cboType.ListOffset = 0;
                cboType.ListWidth = 0;
                cboType.MaxDrop = 10;
                spr80GA_Sheet1.Columns[3].CellType = cboType;
                spr80GB_Sheet1.Columns[3].CellType = cboType;
                spr80GC_Sheet1.Columns[3].CellType = cboType;
                spr80GD_Sheet1.Columns[3].CellType = cboType;
                // The 80GGA grid has its state list in column 4, where the other four grids have
                // it in column 3.
                spr80GGA_Sheet1.Columns[4].CellType = cboType;

                // dtTaxDetails is read later by FillGeneralInfo_Sal_HP_OS_Exempt (agricultural
                // income) and by FillTaxDetails; only its first row is ever used.
                TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString();
                dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
                // dtOption holds KeyName/KeyValue rows that are looked up by key here and in
                // FillFromDataBase.
                TPITRMod1.strsql = "Select * from ITOptions";
                TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
                // Only the exact text "NewRegime" selects the new regime.
                TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                // Convert.ToString turns a missing value into an empty string, so an assessee with
                // no row for the year gets the old regime; the comparison is case-sensitive.
                blnNewTaxRegime = Operators.CompareString(Convert.ToString(Connect.Getsqlvalue(TPITRMod1.strsql)), "NewRegime", false) == 0;
                TPITRMod1.GetSharedFolderPath();

                // Has no extension, e.g. assessee 12 and AY "2025-26" give "<DBPath>\ITR\ITR-1 12 2025-26".
                streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-1 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY;

                // Import mode reads the first json file in ImportXML, saves it to the computation and
                // ends the application.
                if (TPITRMod1.blnImportITR)
                {
                    // With no .json file in the folder, First throws and the load ends in the
                    // catch below.
                    var file = new DirectoryInfo(Application.StartupPath + "\\ImportXML").GetFiles("*.json").First();
                    // The flag is set before the import and is not cleared, because the
                    // application ends right after the save.
                    blnLoadFormITR = true;
                    ImportJSon(file.FullName);
                    btnSaveToComputation_Click(null, null);
                    // Ends the application, so nothing after this block runs in import mode.
                    ProjectData.EndApp();
                }
                // The SelectedIndexChanged handler is attached only later, on the computation
                // path, so this assignment does not raise it.
                cboReturnType.Text = "Original";
                if (TPITRMod1.blnSaveinDB)
                {
                    // When returns are kept in the database, an available file found by
                    // clsSaveXMLtoDB replaces the path built above; otherwise the path stays as it
                    // is.
                    var objClsSaveDB = new clsSaveXMLtoDB();
                    objClsSaveDB.OpenDBfiles("ITR1", ".Json");
                    if (objClsSaveDB.isfileAvailable)
                        streReturnFile = objClsSaveDB.sFilePath;
                }
                // A saved return always takes precedence over the computation.
                if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", false) != 0)
                {
                    // blnLoadFormITR is true only while ImportJSon runs and is cleared right after
                    // it.
                    blnLoadFormITR = true;
                    ImportJSon(streReturnFile);
                    blnLoadFormITR = false;
                    lblFillFrom.Text = "Filled from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Filled from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                    // Fills from the computation, then sets the back colour of every tab page
                    // through the same ref variable used for the panel.
                    FillFromDataBase();
                    foreach (Control ctrl in ITRTab.TabPages)
                    {
                        control = ctrl;
                        TPITRMod1.TextBackColor(ref control);
                    }
                    // Attached after the fill so that setting the values during the fill raises no
                    // event; on the saved-return path the handler is not attached here.
                    cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
                }
                // Trim removes spaces only at the ends, so "Ravi" with a blank middle name and
                // "Kumar" gives "Ravi  Kumar" with two inner spaces.
                ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
                // Each grid's Tag holds its heading text.
                sprTDS16AB.Tag = "Details of Tax Deducted at source from salary [As per Form 16 issued by Employer(s)]";
                sprTxPayment.Tag = "Details of Advance Tax and Self Assessment Tax Payment";
                sprTDS16A.Tag = "Details of Tax Deducted at Source On Income other than than salary (As per Form16 issued by deductor)";
                spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit";
                spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit";
                spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit";
                spr80GD.Tag = "Donation entitled for 50% deduction subject to qualifying limit";
                sprSchBA.Tag = "Details of Bank Accounts held in India at any time during the previous year";
                // On the computation path FillGeneralInfo_Sal_HP_OS_Exempt has already set
                // strefilingPwd from the same row, so this only fills it when it is still empty,
                // as after a saved return was loaded.
                if (strefilingPwd == "" && dtAssesseeInfo.Rows.Count > 0)
                    strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();

                // Only the acknowledgement of the Original return is read, and only from the first
                // matching row; with no row both values stay as they were.
                TPITRMod1.strsql = "select AckNo,FilledOn from ReturnInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and Type='Original'";
                DataTable dt1 = Connect.GetTable(TPITRMod1.strsql);
                if (dt1.Rows.Count > 0)
                {
                    strAckNo = dt1.Rows[0]["AckNo"].ToString();
                    strAckDate = dt1.Rows[0]["FilledOn"].ToString();
                }
                // blnNonAck is set only when the option's value is exactly "True" and is never set
                // back to false here.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString() == "True")
                        blnNonAck = true;
                }
                blnFormLoad = false;
                // An empty date mask reads "  /  /", and then today's date is entered in
                // dd/MM/yyyy form.
                if (mskFormDate.Text == "  /  /")
                    mskFormDate.Text = DateTime.Now.ToString("dd/MM/yyyy");
                // This is a static setting, so it switches off the cross-thread check for every
                // control in the application, not only this form.
                Control.CheckForIllegalCrossThreadCalls = false;
            }
            catch (Exception ex)
            {
                // The error is recorded under the name "frmITR1 - Form_Load" and the form stays
                // open with whatever was filled before the failure.
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR1 - Form_Load";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Loads the computation into the form, then copies preparer and intermediary details from
        /// the option table.
        /// </summary>
        private void FillFromDataBase()
        {
            // blnNewTaxRegime was set in ITR1_Load, which must run before this method.
            cboNewTaxRegime.Text = blnNewTaxRegime ? "Yes" : "No";
            // Runs first on blank text boxes; it has no catch of its own, so an exception there
            // skips all later fills and ends in ITR1_Load's catch.
            FillGeneralInfo_Sal_HP_OS_Exempt();
            // Has its own catch, so a failure inside it leaves the fills below to run.
            FillTaxDetails();
            FillTDSTCSDetails();
            FillDonations();
            Fill80CCEDetails();
            FillHPInterestonBorrowedcapital();
            FillDeduction80E_80EE_80EEA_80EEB_Details();
            FillDeduction80GGC_80DD_80U();
            // Runs after all the fills so it works on the loaded values.
            sprExemptIncome_Change(null, null);
            // Each option key is optional: a missing key leaves its text box as it was.
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                // Each key is looked up twice, once to test for it and once to read it, and the
                // first matching row gives the value.
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                    txtNameOfTRP.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                {
                    // The intermediary name goes into _txtIntemediaryName, the field with the
                    // underscore.
                    _txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                    // Ticked only when a non-blank name is loaded; never unticked here.
                    if (_txtIntemediaryName.Text.Trim() != "")
                        chkERI.Checked = true;
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                    txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
            }
        }

        /// <summary>
        /// Fills the general information, bank accounts, residential status, salary, house property,
        /// other sources and exempt income of intAssesseeNo for strAY. Salary and house property
        /// amounts are added to what the text boxes hold, so those boxes start blank.
        /// </summary>
        private void FillGeneralInfo_Sal_HP_OS_Exempt()
        {
            // With no assessee row, all personal fields keep their current values, while banks,
            // salary, house property and other income are still loaded.
            DataRow ai;
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                ai = dtAssesseeInfo.Rows[0];
                txtFirstName.Text = ai["FirstName"].ToString();
                txtMiddleName.Text = ai["MiddleName"].ToString();
                txtLastName.Text = ai["LastName"].ToString();
                // Only the exact text "True" selects the representative's name, father's name and
                // PAN for the verification; txtPAN always gets the assessee's own PAN below.
                if (ai["RepFlag"].ToString() == "True")
                {
                    txtFullName.Text = ai["RepName"].ToString();
                    txtFatherName.Text = ai["RepFatherName"].ToString();
                    txtVerificationPAN.Text = ai["RepPAN"].ToString();
                }
                else
                {
                    txtFullName.Text = ai["AssesseeName"].ToString();
                    txtFatherName.Text = ai["FatherName"].ToString();
                    txtVerificationPAN.Text = ai["PAN"].ToString();
                }
                cboCapacity.Text = ai["AuthCap"].ToString();
                // A blank capacity defaults to "S-Self".
                if (cboCapacity.Text == "")
                    cboCapacity.Text = "S-Self";
                mskDOB.Text = ai["DOB"].ToString();
                txtPAN.Text = ai["PAN"].ToString();
                txtAadharNo.Text = ai["AadharNo"].ToString();
                txtAadharId.Text = ai["AadharEnrollId"].ToString();
                // A blank or "False" flag uses the PA address columns, everything else the RA ones.
                string pre = ai["ResAddressFlag"].ToString() == "" || ai["ResAddressFlag"].ToString() == "False" ? "PA" : "RA";
                txtAddress1.Text = ai[pre + "Flat"].ToString();
                txtAddress2.Text = ai[pre + "Premises"].ToString();
                txtAddress3.Text = ai[pre + "Road"].ToString();
                txtAddress4.Text = ai[pre + "Area"].ToString();
                txtCity.Text = ai[pre + "Town"].ToString();
                txtPIN.Text = ai[pre + "Pin"].ToString();
                cboState.Text = ai[pre + "State"].ToString();
                // The place of the form is taken from the same town column as the address.
                txtFormPlace.Text = ai[pre + "Town"].ToString();
                // The codes "PSU" and "NA" are expanded to their list texts; any other value is
                // copied as stored, and a blank one falls back to "Not Applicable : NA" below.
                switch (ai["EmpCat"].ToString())
                {
                    case "PSU":
                        cboEmployerCategory.Text = "Public Sector Unit : PSU";
                        break;
                    case "NA":
                        cboEmployerCategory.Text = "Not Applicable : NA";
                        break;
                    default:
                        cboEmployerCategory.Text = ai["EmpCat"].ToString();
                        break;
                }
                if (cboEmployerCategory.Text == "")
                    cboEmployerCategory.Text = "Not Applicable : NA";
                txtMobileNo1.Text = ai["PAMobileNo"].ToString();
                txtEmail.Text = Strings.Trim(ai["eFileMail"].ToString());
                // Sets the password unconditionally, which ITR1_Load then keeps since it only
                // fills a blank one.
                strefilingPwd = ai["eFilePwd"].ToString();
            }

            // RowIndex is shared by this loop and the next, so accounts from both tables go into
            // sprSchBA one after another.
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
            DataTable dtGridDatatable = Connect.GetTable(TPITRMod1.strsql);
            int RowIndex = 0;
            for (int i = 0; i < dtGridDatatable.Rows.Count; i++)
            {
                // The grid always keeps one blank row after the last account.
                if (RowIndex >= sprSchBA_Sheet1.RowCount - 1)
                    sprSchBA_Sheet1.RowCount += 1;
                sprSchBA_Sheet1.Cells[RowIndex, 0].Text = Strings.Trim(dtGridDatatable.Rows[i]["IFSCCode"].ToString());
                sprSchBA_Sheet1.Cells[RowIndex, 1].Text = dtGridDatatable.Rows[i]["BankName"].ToString();
                sprSchBA_Sheet1.Cells[RowIndex, 2].Text = dtGridDatatable.Rows[i]["AccountNumber"].ToString();
                // A single account is always marked "Yes"; with two or more, only rows whose ECS
                // is exactly "Y" are.
                sprSchBA_Sheet1.Cells[RowIndex, 3].Text = dtGridDatatable.Rows.Count == 1 || dtGridDatatable.Rows[i]["ECS"].ToString() == "Y" ? "Yes" : "No";
                RowIndex++;
            }
            // These accounts continue after the rows above and are always marked "No".
            TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
            dtGridDatatable = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 0; i < dtGridDatatable.Rows.Count; i++)
            {
                if (RowIndex >= sprSchBA_Sheet1.RowCount - 1)
                    sprSchBA_Sheet1.RowCount += 1;
                sprSchBA_Sheet1.Cells[RowIndex, 0].Value = Strings.Trim(dtGridDatatable.Rows[i]["IFSC"].ToString());
                sprSchBA_Sheet1.Cells[RowIndex, 1].Value = dtGridDatatable.Rows[i]["BankName"].ToString();
                sprSchBA_Sheet1.Cells[RowIndex, 2].Value = dtGridDatatable.Rows[i]["AccountNumber"].ToString();
                sprSchBA_Sheet1.Cells[RowIndex, 3].Text = "No";
                RowIndex++;
            }

            // Residential status: only the first row is used.
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtGridDatatable = Connect.GetTable(TPITRMod1.strsql);
            if (dtGridDatatable.Rows.Count > 0)
            {
                cboSevenProvo.Text = dtGridDatatable.Rows[0]["SevenProvo139YN"].ToString();
                cboTravelExpenses.Text = dtGridDatatable.Rows[0]["TravelExpensesYN"].ToString();
                txtTravelExpenses.Text = dtGridDatatable.Rows[0]["TravelExpensesAmt"].ToString();
                cboElectric.Text = dtGridDatatable.Rows[0]["ElectricYN"].ToString();
                txtElectric.Text = dtGridDatatable.Rows[0]["ElectricAmt"].ToString();
            }

            // Salary: the Form 16 rows summed; SalMain only when there are none for the year.
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            // dtSlaAddition is reused for every salary and house property query below.
            DataTable dtSlaAddition = Connect.GetTable(TPITRMod1.strsql);
            bool Resi23AYes = false;
            double dblAllowExempt = 0;
            if (dtSlaAddition.Rows.Count > 0)
            {
                // Stays blank when no row names a type, which leaves the category set above.
                string strEmpType = "";
                for (int i = 0; i < dtSlaAddition.Rows.Count; i++)
                {
                    DataRow r = dtSlaAddition.Rows[i];
                    // Conversion.Val reads a blank box as 0, so the first row gives "" plus
                    // "120000" = "120000" and later rows add to it.
                    txtSal.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(r["SalaryProvision"].ToString()));
                    txtSalPer.Text = Conversions.ToString(Conversion.Val(txtSalPer.Text) + Conversion.Val(r["ValuePerk"].ToString()));
                    txtSalLieu.Text = Conversions.ToString(Conversion.Val(txtSalLieu.Text) + Conversion.Val(r["ProfitLieo"].ToString()));
                    txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(r["AllowanceExempt"].ToString()));
                    // With rows of 40000 and 30000 the running total reaches 70000 and is set back
                    // to 50000.
                    txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(r["Relief89"].ToString()));
                    // The cap is applied after every addition, so the running total never passes
                    // 50000.
                    if (Conversion.Val(txtSal16iaDed.Text) > 50000)
                        txtSal16iaDed.Text = Conversions.ToString(50000);
                    txtSal16iiDed.Text = Conversions.ToString(Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(r["EntertainmentAllow"].ToString()));
                    txtSal16iiiDed.Text = Conversions.ToString(Conversion.Val(txtSal16iiiDed.Text) + Conversion.Val(r["ProfTax"].ToString()));
                    // Any row with a nonzero exempt allowance is enough to load the allowance
                    // breakdown below.
                    if (Conversion.Val(r["AllowanceExempt"].ToString()) != 0)
                        Resi23AYes = true;
                    // The employment type of the last Form 16 row wins.
                    strEmpType = r["EmplomentType"].ToString();
                }
                if (Strings.Trim(strEmpType) != "")
                    cboEmployerCategory.Text = strEmpType;

                if (Resi23AYes)
                {
                    // Rows are written from row 0 in SrNo order; i > RowCount - 1 grows the grid
                    // only when i reaches RowCount, so no blank row is kept after the last
                    // allowance.
                    TPITRMod1.strsql = "select AllowDesc,AllowAmount from SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by SrNo";
                    dtSlaAddition = Connect.GetTable(TPITRMod1.strsql);
                    for (int i = 0; i < dtSlaAddition.Rows.Count; i++)
                    {
                        if (i > sprSalAllowance_Sheet1.RowCount - 1)
                            sprSalAllowance_Sheet1.RowCount += 1;
                        string desc = dtSlaAddition.Rows[i]["AllowDesc"].ToString();
                        // Descriptions starting with "Sec" go in column 0 as they stand; all others
                        // are filed under "Any Other" with the description in column 1.
                        sprSalAllowance_Sheet1.Cells[i, 0].Text = desc.StartsWith("Sec") ? desc : "Any Other";
                        sprSalAllowance_Sheet1.Cells[i, 1].Text = desc.StartsWith("Sec") ? "" : desc;
                        // The amount goes through Val and back, so text such as "1500abc" is
                        // stored as "1500".
                        sprSalAllowance_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtSlaAddition.Rows[i]["AllowAmount"].ToString()));
                    }
                }
            }
            else
            {
                // Only used when the year has no Form 16 row; all SalMain rows are summed and the
                // exempt allowances are totalled into one figure.
                TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dtSlaAddition = Connect.GetTable(TPITRMod1.strsql);
                for (int i = 0; i < dtSlaAddition.Rows.Count; i++)
                {
                    DataRow r = dtSlaAddition.Rows[i];
                    txtSal.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(r["BasicAndAllo"].ToString()));
                    txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(r["AllowanceExempt"].ToString()));
                    txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(r["StandardDed"].ToString()));
                    // The same 50000 cap as above, applied after each row's standard deduction is
                    // added.
                    if (Conversion.Val(txtSal16iaDed.Text) > 50000)
                        txtSal16iaDed.Text = Conversions.ToString(50000);
                    txtSal16iiDed.Text = Conversions.ToString(Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(r["EntAllowances"].ToString()));
                    txtSal16iiiDed.Text = Conversions.ToString(Conversion.Val(txtSal16iiiDed.Text) + Conversion.Val(r["ProfTax"].ToString()));
                    txtSalPer.Text = Conversions.ToString(Conversion.Val(txtSalPer.Text) + Conversion.Val(r["Perquisite"].ToString()));
                    dblAllowExempt += Conversion.Val(r["AllowanceExempt"].ToString());
                }
                // The summed allowance goes into row 0 as a single "Any Other" line described as
                // "Exempt u/s 10".
                if (dblAllowExempt > 0)
                {
                    sprSalAllowance_Sheet1.RowCount += 1;
                    sprSalAllowance_Sheet1.Cells[0, 0].Text = "Any Other";
                    sprSalAllowance_Sheet1.Cells[0, 1].Text = "Exempt u/s 10";
                    sprSalAllowance_Sheet1.Cells[0, 2].Text = Conversions.ToString(dblAllowExempt);
                }
            }

            // House property
            TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
            dtSlaAddition = Connect.GetTable(TPITRMod1.strsql);
            // strPercentageProperty keeps the let-out percentage of the last let-out row read so
            // far and carries over into later rows.
            string strPercentageProperty = "";
            if (dtSlaAddition.Rows.Count > 0)
            {
                for (int j = 0; j < dtSlaAddition.Rows.Count; j++)
                {
                    DataRow r = dtSlaAddition.Rows[j];
                    // Let-out takes precedence over self-occupied; the last row that has either
                    // percentage sets the type.
                    if (Conversion.Val(r["PercentLetOut"].ToString()) > 0)
                    {
                        // Index 0 of cboHPType is let-out and index 1 self-occupied.
                        cboHPType.SelectedIndex = 0;
                        strPercentageProperty = Conversions.ToString(Conversion.Val(r["PercentLetOut"].ToString()));
                    }
                    else if (Conversion.Val(r["PercentSO"].ToString()) > 0)
                    {
                        cboHPType.SelectedIndex = 1;
                    }
                    // dblFactor is that percentage used as stored, or 1 when no let-out row has
                    // been seen yet.
                    double dblFactor = Conversion.Val(strPercentageProperty) == 0 ? 1 : Conversion.Val(strPercentageProperty);
                    // Rent is a running total over all rows, and the letable value is compared
                    // against that total, not against this row's rent.
                    txtHPRent.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) + Conversion.Val(r["RentReceived"].ToString()));
                    double dblLatablevalue = Conversion.Val(r["AnnualLatableValue"].ToString());
                    // A letable value above the rent, scaled by the let-out factor, replaces the rent
                    // if larger.
                    if (dblLatablevalue > Conversion.Val(txtHPRent.Text))
                    {
                        // With a factor of 1, a row with no rent and a letable value of 120000
                        // sets the rent to 120000.
                        dblLatablevalue *= dblFactor;
                        if (Conversion.Val(txtHPRent.Text) < dblLatablevalue)
                            txtHPRent.Text = Conversions.ToString(dblLatablevalue);
                    }
                    // Municipal tax is scaled by the same factor and rounded per row before being
                    // added.
                    txtHPMuncipal.Text = Conversions.ToString(Conversion.Val(txtHPMuncipal.Text) + Math.Round(Conversion.Val(r["MunicipalTax"].ToString()) * dblFactor));
                    txtHpInterest.Text = Conversions.ToString(Conversion.Val(txtHpInterest.Text) + Conversion.Val(r["TotalDeduction"].ToString()));
                }
            }
            else
            {
                // No house property row clears the type.
                cboHPType.Text = "";
            }
            TPITRMod1.strsql = " select sum(UnrealisedRent) from HPOtherDetail WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            // With no rows the sum comes back null, Convert.ToString gives "", and Val turns it
            // into 0, so the box shows "0".
            txtHPUnrealiseRent.Text = Conversions.ToString(Conversion.Val(Convert.ToString(Connect.Getsqlvalue(TPITRMod1.strsql))));

            // Other sources and exempt income
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY + "'";
            DataTable dtOther = Connect.GetTable(TPITRMod1.strsql);
            // Indexrowsprsal counts rows written to sprOS and ExemptRow rows written to the exempt
            // grid; each grows only when its own counter reaches the grid's last row.
            int Indexrowsprsal = 0;
            int ExemptRow = 0;
            double Dblsal = 0, Dblhp = 0, DblOS = 0;
            for (int i = 0; i < dtOther.Rows.Count; i++)
            {
                DataRow r = dtOther.Rows[i];
                string source = r["strOthIncomeSource"].ToString();
                if (ExemptRow >= sprExemptIncome_Sheet1.RowCount - 1)
                    sprExemptIncome_Sheet1.RowCount += 1;
                if (Indexrowsprsal >= sprOS_Sheet1.RowCount - 1)
                    sprOS_Sheet1.RowCount += 1;
                // Sources in DicExemptItemList (or whose info text says "EXEMPT") go to the exempt
                // grid: a mapping of "Int" or blank becomes "Any Other" with the source as text.
                if (TPITRMod1.DicExemptItemList.ContainsKey(source) || Strings.InStr(Strings.UCase(r["OthIncOthInfo"].ToString()), "EXEMPT", CompareMethod.Text) > 0)
                {
                    // A source that matched only on "EXEMPT" in its info text has no mapping, so
                    // it takes the "Any Other" branch.
                    string code = TPITRMod1.DicExemptItemList.ContainsKey(source) ? TPITRMod1.DicExemptItemList[source] : "";
                    if (code == "Int" || code == "")
                    {
                        sprExemptIncome_Sheet1.Cells[ExemptRow, 0].Text = "Any Other";
                        sprExemptIncome_Sheet1.Cells[ExemptRow, 1].Text = source;
                    }
                    else
                    {
                        // A mapped code other than "Int" goes into column 0 as the value, with no
                        // description.
                        sprExemptIncome_Sheet1.Cells[ExemptRow, 0].Value = code;
                    }
                    sprExemptIncome_Sheet1.Cells[ExemptRow, 2].Text = Conversions.ToString(Conversion.Val(r["OthIncome"].ToString()));
                    ExemptRow++;
                    // Exempt rows never add to the pooled interest totals below.
                    continue;
                }
                // Taxable interest is pooled by kind: savings (SAV), deposits (IFD), refunds (TAX).
                switch (Strings.UCase(source))
                {
                    case "BANK SAVING A/C INTEREST":
                        Dblsal += Conversion.Val(r["OthIncTaxable"].ToString());
                        break;
                    case "BANK FDR INTEREST":
                    case "INTEREST ON FIXED(TERM) DEPOSITES":
                    case "INTEREST FROM COOPERATIVE SOCIETY":
                        Dblhp += Conversion.Val(r["OthIncTaxable"].ToString());
                        break;
                    case "POST OFFICE INTEREST":
                        // Post office interest goes to the savings pool only when the info text is
                        // exactly "False"; any other text, including blank, sends it to the
                        // deposit pool.
                        if (r["OthIncOthInfo"].ToString() == "False")
                            Dblsal += Conversion.Val(r["OthIncTaxable"].ToString());
                        else
                            Dblhp += Conversion.Val(r["OthIncTaxable"].ToString());
                        break;
                    case "INTEREST ON IT REFUND":
                        DblOS += Conversion.Val(r["OthIncTaxable"].ToString());
                        break;
                    case "FAMILY PENSION":
                        // Family pension shows the gross amount in sprOS, while the other rows
                        // show the taxable amount.
                        sprOS_Sheet1.Cells[Indexrowsprsal, 0].Value = "FAP";
                        sprOS_Sheet1.Cells[Indexrowsprsal, 2].Text = Conversions.ToString(Conversion.Val(r["OthIncome"].ToString()));
                        // The deduction is the part of the pension that is not taxable.
                        txtDed57iia.Text = Conversions.ToString(Conversion.Val(r["OthIncome"].ToString()) - Conversion.Val(r["OthIncTaxable"].ToString()));
                        Indexrowsprsal++;
                        break;
                    default:
                        sprOS_Sheet1.Cells[Indexrowsprsal, 0].Value = "OTH";
                        // Only the source "Interest Received from" has its info text added, so
                        // info "XYZ Ltd" gives "Interest Received from XYZ Ltd".
                        sprOS_Sheet1.Cells[Indexrowsprsal, 1].Text = source == "Interest Received from" ? source + " " + r["OthIncOthInfo"].ToString() : source;
                        sprOS_Sheet1.Cells[Indexrowsprsal, 2].Value = Conversion.Val(r["OthIncTaxable"].ToString());
                        Indexrowsprsal++;
                        break;
                }
            }
            // The pooled rows follow the individual rows, in the order SAV, IFD, TAX; a zero total
            // adds no row.
            foreach (var pooled in new[] { Tuple.Create("SAV", Dblsal), Tuple.Create("IFD", Dblhp), Tuple.Create("TAX", DblOS) })
            {
                // With savings 2500, deposits 0 and refund interest 300, the rows added are SAV
                // 2500 and then TAX 300.
                if (pooled.Item2 == 0)
                    continue;
                if (Indexrowsprsal >= sprOS_Sheet1.RowCount - 1)
                    sprOS_Sheet1.RowCount += 1;
                sprOS_Sheet1.Cells[Indexrowsprsal, 0].Value = pooled.Item1;
                sprOS_Sheet1.Cells[Indexrowsprsal, 2].Value = pooled.Item2;
                Indexrowsprsal++;
            }
            // Agricultural income is always the last exempt row.
            if (dtTaxDetails.Rows.Count > 0 && Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString()) != 0)
            {
                // Added after the loop, so it follows every exempt row taken from OthIncome; a
                // zero or missing amount adds nothing.
                if (ExemptRow >= sprExemptIncome_Sheet1.RowCount - 1)
                    sprExemptIncome_Sheet1.RowCount += 1;
                sprExemptIncome_Sheet1.Cells[ExemptRow, 0].Value = "AGRI";
                sprExemptIncome_Sheet1.Cells[ExemptRow, 1].Text = "";
                sprExemptIncome_Sheet1.Cells[ExemptRow, 2].Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString()));
            }
            // The change handlers recompute the grid totals; both accept null.
            sprOS_Change(null, null);
            sprExemptIncome_Change(null, null);
        }

        /// <summary>Fills tax, rebate, taxes paid, relief u/s 89 and interest from the computation.</summary>
        private void FillTaxDetails()
        {
            // A failure here is logged and reported; fields already set keep their values, and
            // FillFromDataBase goes on with the next fill.
            try
            {
                DataTable dt1;
                // With no saved tax row the tax fields stay as they are; interest is still loaded.
                if (dtTaxDetails.Rows.Count > 0)
                {
                    DataRow td = dtTaxDetails.Rows[0];
                    // Each amount is read through Val, so a blank or null column shows as "0".
                    txtTaxPayableIncome.Text = Conversions.ToString(Conversion.Val(td["TaxOnTotalIncome"].ToString()));
                    txt87A.Text = Conversions.ToString(Conversion.Val(td["Rebate88E"].ToString()));
                    txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(td["AdvTaxPaid"].ToString()));
                    // The field shows SAPaid plus TaxPaidBeforeSA.
                    txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(td["SAPaid"].ToString()) + Conversion.Val(td["TaxPaidBeforeSA"].ToString()));
                    // Only section "89" is shown; if several rows carry it, the last one wins.
                    if (Conversion.Val(td["Relief"].ToString()) > 0)
                    {
                        // Relief details are read only when the tax row has a relief above zero.
                        TPITRMod1.strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        foreach (DataRow r in dt1.Rows)
                        {
                            if (r["Section"].ToString() == "89")
                                txtRelief89.Text = Conversions.ToString(Conversion.Val(r["Amount"].ToString()));
                        }
                    }
                }
                // Only the first interest row is used.
                TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ;";
                dt1 = Connect.GetTable(TPITRMod1.strsql);
                if (dt1.Rows.Count > 0)
                {
                    DataRow r = dt1.Rows[0];
                    // A flag of 1 or more selects the user-entered interest, else the computed one.
                    txtInterest234A.Text = r[Conversion.Val(r["Int234ATic"].ToString()) >= 1 ? "Int234AUser" : "Int234ASystem"].ToString();
                    txtInterest234B.Text = r[Conversion.Val(r["Int234BTic"].ToString()) >= 1 ? "Int234BUser" : "Int234BSystem"].ToString();
                    txtInterest234C.Text = r[Conversion.Val(r["Int234CTic"].ToString()) >= 1 ? "Int234CUser" : "Int234CSystem"].ToString();
                    txtInterest234F.Text = r[Conversion.Val(r["Int234FTic"].ToString()) >= 1 ? "Int234FUser" : "Int234FSystem"].ToString();
                    // strVerDate is set from ReturnFileOn whether or not it holds a valid date.
                    strVerDate = r["ReturnFileOn"].ToString();
                    // Filing on or before the due date selects index 0, later filing index 1.
                    if (Information.IsDate(r["DueDate"].ToString()) && Information.IsDate(r["ReturnFileOn"].ToString()))
                        cboReturnCode.SelectedIndex = Conversions.ToDate(r["DueDate"].ToString()) >= Conversions.ToDate(r["ReturnFileOn"].ToString()) ? 0 : 1;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // The error is recorded under the name "frmITR-1 - FillTaxDetails()".
                string functionName = "frmITR-1 - FillTaxDetails()";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}

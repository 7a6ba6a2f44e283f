/*
 * Loads one assessee's saved return data for the current assessment year from the database into
 * this form's text boxes, combo boxes and FarPoint spread sheets. It reads shared state set
 * elsewhere: TPITRMod1 (assessee number, AY, FY, option table and the reused strsql buffer) and
 * form fields such as dtAssesseeInfo, dtTaxDetails, dtSal_89A and blnNewTaxRegime. Sections run in
 * a fixed order: personal and verification details, preparer options, bank accounts, residential
 * status, salary (one of two stored layouts), house property with co-owners and tenants,
 * directorships and unlisted shares, then other-source income, minor and spouse clubbing, and
 * dividend accrual periods. Row counters carry across related queries so later rows append after
 * earlier ones, and sheet change handlers are called directly to recompute totals. It ends by
 * calling the remaining Fill methods for the other schedules.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every value comes from Connect.GetTable queries keyed on TPITRMod1.intAssesseeNo and,
        /// for most tables, TPITRMod1.strAY, so both must be set before the call. Several text
        /// boxes are added to rather than assigned (for example txtSal16iii, txtOSbnksaving,
        /// txtOSTermDeposit), so whatever text they hold on entry becomes part of the total they
        /// show afterwards.
        /// </summary>
        private void FillFromDataBase_Bank_Sal_HP_OS()
        {
            var I = (short)0;
            var b = (short)0;
            // Category totals for other-source income, summed over every OthIncome row and only
            // written out after that loop, either as special-rate rows in sprOSSI or into text
            // boxes. dblOSAnnualVal is scratch space for one property and is zeroed at the start
            // of each property column.
            double dblExpensesSec57 = default(double), dblInvestmentIncome115E = default(double), dblIncPatent115BBF = default(double), dblIncCarbonCreditTrans115BBG = default(double), dblRoyaltyIncUS9_1VIA = default(double), dblDividendIncome = default(double), dblDividendOthThan22e = default(double), dblDividendIncomeUS56_1 = default(double), dblOSAnnualVal = default(double);
            // i is the next free row of sprOSSI. It is reset before the other-sources loop and
            // then shared by both batches of special-rate rows, so the royalty, 115E, 115BBG and
            // 115BBF rows follow the dividend rows.
            short i = default(short);
            // dtOSDate is only overwritten when a dividend row holds a parseable date. A row with
            // an unparseable date therefore reuses the previous row's date, or DateTime's default
            // value for the first row.
            DateTime dtOSDate = default(DateTime);
            // The two regime combos are always set to opposite answers from the same flag.
            if (blnNewTaxRegime)
            {
                cboNewTaxRegime.Text = "Yes";
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboNewTaxRegime.Text = "No";
                cboOutNewTax.Text = "Yes";
            }

            // Bank Details
            short intBnkCnt = 0, intBnkForCnt = 0;
            // dtPreBank first holds the Bank rows and is then replaced by the SchBBank rows. The
            // residential-status section also starts from this same reference.
            DataTable dtPreBank;
            short j;
            // Filling Assessee Personal Info
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                // Name
                txtFirstName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FirstName"].ToString());
                txtMiddleName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["MiddleName"].ToString());
                txtLastName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["LastName"].ToString());
                // Status
                cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
                // PAN
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                // DOB
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                // Res
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                // The new-regime exemption slab is assigned after this call, so for a new-regime
                // assessee 300000 is the value that remains.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
                // HUF assessees get the slab set again below, 250000 or 300000 depending on the
                // regime. The same regime check is repeated there because the HUF branch assigns
                // 250000 first.
                if (blnNewTaxRegime)
                    TPITRMod1.dblExemptionSlab = 300000d;
                // Verification
                if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
                {
                    // For an HUF the verification block always comes from the authorised signatory
                    // columns (AuthPAN, AuthName, AuthFName), whatever RepFlag holds.
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                    txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                    txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    // A blank AuthCap defaults to "K-Karta", and a stored plain "Karta" is
                    // rewritten to the same coded form, so the combo only ever receives the
                    // prefixed text for these two cases.
                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    if (Operators.CompareString(cboCapacity.Text, "Karta", false) == 0)
                        cboCapacity.Text = "K-Karta";
                    // Assigned after the regime-independent CheckSeniorCitizen call, so it
                    // overrides any slab set before this point for HUFs.
                    TPITRMod1.dblExemptionSlab = 250000d;
                    if (blnNewTaxRegime)
                        TPITRMod1.dblExemptionSlab = 300000d;
                }
                else
                {
                    // RepFlag is compared as the exact text "True". When a representative is
                    // recorded, the verification name, father's name and PAN come from the Auth
                    // columns. Otherwise they come from the assessee's own name, father's name and
                    // PAN.
                    if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                    {
                        txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                        txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                        txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    }
                    else
                    {
                        txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString());
                        txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FatherName"].ToString());
                        txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                    }

                    // A blank AuthCap defaults to "S-Self". The form date is set to today's date
                    // only in this non-HUF branch, so for an HUF mskFormDate keeps whatever it
                    // already held.
                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                }
                // Residential Address
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "", false) == 0 | Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "False", false) == 0)
                {
                    // An empty or "False" ResAddressFlag selects the PA* address columns, and any
                    // other value selects the RA* columns. Both comparisons use a
                    // non-short-circuit | and are always evaluated.
                    txtAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
                    txtAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
                    txtAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
                    txtAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
                    txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
                    txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
                    cboState.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
                    txtSTDCode.Text = dtAssesseeInfo.Rows[0]["PASTDCode"].ToString();
                    txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["PAPhone"].ToString();
                }
                else
                {
                    txtAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
                    txtAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
                    txtAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
                    txtAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
                    txtCity.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
                    txtPIN.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
                    cboState.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
                    txtSTDCode.Text = dtAssesseeInfo.Rows[0]["RASTDCode"].ToString();
                    txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["RAPhone"].ToString();
                }

                // A blank or whitespace-only CountryName falls back to "India". Otherwise the
                // untrimmed stored value is used.
                if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                    cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                else
                    cboCountry.Text = "India";
                // The first mobile number comes from the PA columns and the second from the RA
                // columns, regardless of which address block was chosen above.
                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                txtEmail1.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                txtEmail2.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                txtAadharNo.Text = dtAssesseeInfo.Rows[0]["AadharNo"].ToString();
                txtAadharId.Text = dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString();
                txtZipCode.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
                // EFiling Login Password
                strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
                // RepFlag is checked a second time here to fill the representative section.
                // Assessees without the flag leave cboRep and the representative fields untouched.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                {
                    cboRep.Text = "Yes";
                    txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                    txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
                    mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                    cboRepCapacity.Text = dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
                }

                // Only the exact text "Yes" turns the FPI flag on. Any other stored value,
                // including blank, shows "No".
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString(), "Yes", false) == 0)
                    cboFiiFpiFlag.Text = "Yes";
                else
                    cboFiiFpiFlag.Text = "No";
                txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
                // The due-date combo always starts at its first entry. No stored value is read for
                // it.
                cboITRDueDate.SelectedIndex = 0;
            }
            // Filling Tax Payer TRP Details
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                // dtOption is a key/value table. Each key is looked up with Select once to test
                // for a match and again to read KeyValue, so a missing key leaves its text box
                // unchanged.
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                    txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                {
                    txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                    // The ERI checkbox is ticked only when the stored intermediary name is
                    // non-blank after trimming. It is never cleared here.
                    if (Operators.CompareString(txtIntemediaryName.Text.Trim(), "", false) != 0)
                        chkERI.Checked = true;
                }

                if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                    txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
            }

            // Filling Assessee Bank Details
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            // Accounts from the Bank table are split into foreign and domestic sheets. intBnkCnt
            // and intBnkForCnt count rows written to each sheet, and both keep counting into the
            // SchBBank section.
            dtPreBank = Connect.GetTable(TPITRMod1.strsql);
            intBnkCnt = 0;
            intBnkForCnt = 0;
            for (j = (short)0; j <= (short)dtPreBank.Rows.Count - 1; j++)
            {
                // A SWIFT code longer than two characters marks the account as foreign. Here the
                // length is measured untrimmed, so padding spaces count toward the limit.
                if (Strings.Len(dtPreBank.Rows[j]["SWIFTCode"].ToString()) > 2)
                {
                    // This growth rule keeps one empty row after the last written one. With
                    // RowCount 3, writing row 2 first grows the sheet to 4 rows.
                    if (intBnkForCnt >= sprBankForeign_Sheet1.RowCount - 1)
                        sprBankForeign_Sheet1.RowCount += 1;
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 0].Text = Strings.Trim(dtPreBank.Rows[j]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 1].Text = dtPreBank.Rows[j]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 2].Text = dtPreBank.Rows[j]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 3].Text = dtPreBank.Rows[j]["CountryName"].ToString();
                    intBnkForCnt = (short)(intBnkForCnt + 1);
                }
                else
                {
                    // The domestic sheet receives the IFSC code, bank name, account number and, in
                    // column 4, the account type.
                    if (intBnkCnt >= sprSchBA_Sheet1.RowCount - 1)
                        sprSchBA_Sheet1.RowCount += 1;
                    sprSchBA_Sheet1.Cells[intBnkCnt, 0].Text = Strings.Trim(dtPreBank.Rows[j]["IFSCCode"].ToString());
                    sprSchBA_Sheet1.Cells[intBnkCnt, 1].Text = dtPreBank.Rows[j]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 2].Text = dtPreBank.Rows[j]["AccountNumber"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 4].Text = dtPreBank.Rows[j]["AccountType"].ToString();
                    intBnkCnt = (short)(intBnkCnt + 1);
                }
            }

            // Adding SchBBank Details
            TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            // The Bank table is cleared and replaced by the SchBBank rows. The counters are not
            // reset, so these rows are appended below the Bank rows on both sheets.
            dtPreBank.Clear();
            dtPreBank = new DataTable();
            dtPreBank = Connect.GetTable(TPITRMod1.strsql);
            for (j = (short)0; j <= (short)dtPreBank.Rows.Count - 1; j++)
            {
                // Both sheets are grown on every iteration before the row is classified, so the
                // sheet that does not receive the row can still gain an extra blank row.
                if (intBnkCnt >= sprSchBA_Sheet1.RowCount - 1)
                    sprSchBA_Sheet1.RowCount += 1;
                if (intBnkForCnt >= sprBankForeign_Sheet1.RowCount - 1)
                    sprBankForeign_Sheet1.RowCount += 1;
                // Unlike the Bank loop, the SWIFT code is trimmed before its length is tested, so
                // "  AB " counts as 2 characters and goes to the domestic sheet.
                if (Strings.Len(Strings.Trim(dtPreBank.Rows[j]["SWIFTCode"].ToString())) > 2)
                {
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 0].Text = Strings.Trim(dtPreBank.Rows[j]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 1].Text = dtPreBank.Rows[j]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 2].Text = dtPreBank.Rows[j]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[intBnkForCnt, 3].Text = dtPreBank.Rows[j]["CountryName"].ToString();
                    intBnkForCnt = (short)(intBnkForCnt + 1);
                }
                else
                {
                    // SchBBank rows use the column name "IFSC" rather than "IFSCCode", put
                    // BalanceAmount in column 4, and always write "No" in column 3.
                    sprSchBA_Sheet1.Cells[intBnkCnt, 0].Text = dtPreBank.Rows[j]["IFSC"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 1].Text = dtPreBank.Rows[j]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 2].Text = dtPreBank.Rows[j]["AccountNumber"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 4].Text = dtPreBank.Rows[j]["BalanceAmount"].ToString();
                    sprSchBA_Sheet1.Cells[intBnkCnt, 3].Text = "No";
                    intBnkCnt = (short)(intBnkCnt + 1);
                }
            }

            // The bank flag becomes "Yes" only when at least one domestic row was written.
            // Foreign-only accounts leave it as it was.
            if (intBnkCnt > 0)
                cboBankFlag.Text = "Yes";
            // Residential Status
            DataTable dtResStatus = dtPreBank;
            if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
            {
                // For non-HUF assessees the sub-status text picks the combo index. "section
                // 6(1)(a)" and "section 6(6)(a)" select 0, "section 6(1)(c)" and "729 Days section
                // 6(6)(a)" select 1, and any other text falls back to 0.
                TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtResStatus = new DataTable();
                dtResStatus = Connect.GetTable(TPITRMod1.strsql);
                if (dtResStatus.Rows.Count > 0)
                {
                    string orestatus = dtResStatus.Rows[0]["SubResStatus"].ToString();
                    if (Operators.CompareString(orestatus, "section 6(1)(a)", false) == 0)
                        cboSubResident.SelectedIndex = 0;
                    else if (Operators.CompareString(orestatus, "section 6(1)(c)", false) == 0)
                        cboSubResident.SelectedIndex = 1;
                    else if (Operators.CompareString(orestatus, "section 6(6)(a)", false) == 0)
                        cboSubResident.SelectedIndex = 0;
                    else if (Operators.CompareString(orestatus, "729 Days section 6(6)(a)", false) == 0)
                        cboSubResident.SelectedIndex = 1;
                    else
                        cboSubResident.SelectedIndex = 0;
                    // Non-resident jurisdiction, TIN and period fields are copied as stored, with
                    // no conversion.
                    cboNonResJuri.Text = dtResStatus.Rows[0]["Non_Res_Juri"].ToString();
                    txtNonResTIN.Text = dtResStatus.Rows[0]["Non_Res_TIN"].ToString();
                    txtNonResPeriod.Text = dtResStatus.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
                    txtNonResTIN2.Text = dtResStatus.Rows[0]["Non_Res_POI_TIN"].ToString();
                }
            }

            dtResStatus.Dispose();
            // The same Ass_ResidentStatus query runs again for every status, including HUF. This
            // second read fills the Yes/No questions and their amounts for deposits, travel and
            // electricity.
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtResStatus = new DataTable();
            dtResStatus = Connect.GetTable(TPITRMod1.strsql);
            if (dtResStatus.Rows.Count > 0)
            {
                cboSevenProvo.Text = dtResStatus.Rows[0]["SevenProvo139YN"].ToString();
                cboDiposited1Crore.Text = dtResStatus.Rows[0]["Deposited1CroreYN"].ToString();
                txtDiposited1Crore.Text = dtResStatus.Rows[0]["Deposited1CroreAmt"].ToString();
                cboTravelExpenses.Text = dtResStatus.Rows[0]["TravelExpensesYN"].ToString();
                txtTravelExpenses.Text = dtResStatus.Rows[0]["TravelExpensesAmt"].ToString();
                cboElectric.Text = dtResStatus.Rows[0]["ElectricYN"].ToString();
                txtElectric.Text = dtResStatus.Rows[0]["ElectricAmt"].ToString();
            }

            // Each later section loads its own tables, so this result is no longer needed.
            dtResStatus.Dispose();
            // Filling Assessee Salary
            var p = (short)0;
            // p and n are the next free rows of the 17(2) and 17(3) sheets. Like I, they run
            // across all employers so every employer's lines stack in one list.
            var n = (short)0;
            // When SalaryForm16 has rows for this year, the newer layout is used, with one row per
            // employer and detail lines in Sal_17desc. Otherwise the older
            // SalMain/SalBasicAllowances layout below is read instead.
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            DataTable dtPreSalaryMain = Connect.GetTable(TPITRMod1.strsql);
            if (dtPreSalaryMain.Rows.Count > 0)
            {
                // 17 Descriptions
                TPITRMod1.strsql = "Select * from Sal_17desc where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                // All 17(1), 17(2), 17(3) and 89A detail lines for the year are read once here and
                // then filtered per employer with DataTable.Select.
                var dtPreSal17Desc = Connect.GetTable(TPITRMod1.strsql);
                for (short a = (short)0, loopTo = (short)(dtPreSalaryMain.Rows.Count - 1); a <= loopTo; a++)
                {
                    // The salary sheet row index is the employer's position a, grown with the same
                    // spare-row rule as the bank sheets.
                    if (a >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    sprSalary_Sheet1.Cells[a, 0].Text = dtPreSalaryMain.Rows[a]["EmployerName"].ToString();
                    // Single quotes in EmployerId are doubled so the quoted SQL literal stays well
                    // formed. If no EmployerDetails row matches, TAN and address columns stay
                    // blank.
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId='" + dtPreSalaryMain.Rows[a]["EmployerId"].ToString().Replace("'", "''") + "'";
                    var dtComAdd = Connect.GetTable(TPITRMod1.strsql);
                    if (dtComAdd.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[a, 1].Text = dtComAdd.Rows[0]["TAN"].ToString();
                        sprSalary_Sheet1.Cells[a, 14].Text = dtComAdd.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[a, 15].Text = dtComAdd.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[a, 16].Text = dtComAdd.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[a, 17].Text = dtComAdd.Rows[0]["PIN"].ToString();
                    }

                    // Only an empty column 13 gets the assessee-level EmpCat, with "GOVT." shown
                    // as "Government". Later in this same pass, column 13 is overwritten with the
                    // row's EmplomentType.
                    if (Operators.CompareString(sprSalary_Sheet1.Cells[a, 13].Text, "", false) == 0)
                    {
                        if (Operators.CompareString(dtAssesseeInfo.Rows[0]["EmpCat"].ToString(), "GOVT.", false) == 0)
                            sprSalary_Sheet1.Cells[a, 13].Text = "Government";
                        else
                            sprSalary_Sheet1.Cells[a, 13].Text = dtAssesseeInfo.Rows[0]["EmpCat"].ToString();
                    }

                    // Detail lines are matched to an employer by its 1-based position (a + 1), not
                    // by the EmployerId column, so the third salary row picks up lines stored with
                    // EmployerId 3.
                    DataRow[] dr17 = dtPreSal17Desc.Select("SalType='17(1)' and  EmployerId=" + (a + 1));
                    for (int intDesc = 0, loopTo1 = dr17.Length - 1; intDesc <= loopTo1; intDesc++)
                    {
                        var dr17_1 = dr17[intDesc];
                        if (I >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        // Column 0 of each detail line stores the same 1-based employer number
                        // that was used to select it.
                        sprsal171_Sheet1.Cells[I, 0].Text = (a + 1).ToString();
                        sprsal171_Sheet1.Cells[I, 1].Text = dr17_1["AllowDesc"].ToString();
                        // When the description reads back empty, or the cell's value already
                        // equals "OTH", the line is marked "OTH" and the stored description is
                        // copied into column 3.
                        if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareString(sprsal171_Sheet1.Cells[I, 1].Text, "", false) == 0, Operators.CompareObjectEqual(sprsal171_Sheet1.Cells[I, 1].Value, "OTH", false))))
                        {
                            sprsal171_Sheet1.Cells[I, 1].Value = "OTH";
                            sprsal171_Sheet1.Cells[I, 3].Text = dr17_1["AllowDesc"].ToString();
                        }

                        sprsal171_Sheet1.Cells[I, 2].Text = dr17_1["AllowAmount"].ToString();
                        I = (short)(I + 1);
                    }

                    // Conversion.Val followed by ToString turns blank or non-numeric text into
                    // "0". Val stops at the first character it cannot read, so "12,500" becomes
                    // 12.
                    sprSalary_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["SalaryProvision"].ToString()));
                    DataRow[] dr172 = dtPreSal17Desc.Select("SalType='17(2)' and  EmployerId=" + (a + 1));
                    for (int intDesc = 0, loopTo2 = dr172.Length - 1; intDesc <= loopTo2; intDesc++)
                    {
                        var dr17_2 = dr172[intDesc];
                        if (p >= sprSal172_Sheet1.RowCount - 1)
                            sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[p, 0].Text = (a + 1).ToString();
                        sprSal172_Sheet1.Cells[p, 1].Text = dr17_2["AllowDesc"].ToString();
                        // A 17(2) line becomes "OTH" only when the cell text reads back empty
                        // while the stored description is non-empty. A truly blank description
                        // stays blank with no OTH marker.
                        if (Operators.CompareString(sprSal172_Sheet1.Cells[p, 1].Text, "", false) == 0 & Operators.CompareString(dr17_2["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal172_Sheet1.Cells[p, 1].Value = "OTH";
                            sprSal172_Sheet1.Cells[p, 3].Text = dr17_2["AllowDesc"].ToString();
                        }

                        sprSal172_Sheet1.Cells[p, 2].Text = dr17_2["AllowAmount"].ToString();
                        p = (short)(p + 1);
                    }

                    sprSalary_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["ValuePerk"].ToString()));
                    // 17(3) lines follow the same pattern as 17(2), using their own row counter n.
                    DataRow[] dr173 = dtPreSal17Desc.Select("SalType='17(3)' and  EmployerId=" + (a + 1));
                    for (int intDesc = 0, loopTo3 = dr173.Length - 1; intDesc <= loopTo3; intDesc++)
                    {
                        var dr17_3 = dr173[intDesc];
                        if (n >= sprSal173_Sheet1.RowCount - 1)
                            sprSal173_Sheet1.RowCount += 1;
                        sprSal173_Sheet1.Cells[n, 0].Text = (a + 1).ToString();
                        sprSal173_Sheet1.Cells[n, 1].Text = dr17_3["AllowDesc"].ToString();
                        if (Operators.CompareString(sprSal173_Sheet1.Cells[n, 1].Text, "", false) == 0 & Operators.CompareString(dr17_3["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal173_Sheet1.Cells[n, 1].Value = "OTH";
                            sprSal173_Sheet1.Cells[n, 3].Text = dr17_3["AllowDesc"].ToString();
                        }

                        sprSal173_Sheet1.Cells[n, 2].Text = dr17_3["AllowAmount"].ToString();
                        n = (short)(n + 1);
                    }

                    // Columns 6, 8, 10 and 11 receive profit in lieu of salary, income from a
                    // notified 89A country, income from other countries, and relief claimed, each
                    // normalised through Val.
                    sprSalary_Sheet1.Cells[a, 6].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["ProfitLieo"].ToString()));
                    sprSalary_Sheet1.Cells[a, 8].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["IncomeNotified89A"].ToString()));
                    sprSalary_Sheet1.Cells[a, 10].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["IncomeNotifiedOther89A"].ToString()));
                    sprSalary_Sheet1.Cells[a, 11].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["Relief89AClaimed"].ToString()));
                    // 89A detail lines are collected only when the notified-country amount just
                    // written to column 8 is positive. Otherwise this employer's 89A lines are
                    // skipped.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[a, 8].Value)) > 0d)
                    {
                        dr17 = dtPreSal17Desc.Select("SalType='89A' and  EmployerId=" + (a + 1));
                        for (int intDesc = 0, loopTo4 = dr17.Length - 1; intDesc <= loopTo4; intDesc++)
                        {
                            var dr17_1 = dr17[intDesc];
                            DataRow dr89a;
                            dr89a = dtSal_89A.NewRow();
                            dr89a["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr89a["AY"] = TPITRMod1.strAY;
                            // Every added row takes its Description from the Tag of row 0, column
                            // 8, whichever employer it belongs to. Col1 holds the 1-based employer
                            // number and Col3 holds the amount as text.
                            dr89a["Description"] = sprSalary_Sheet1.Cells[0, 8].Tag;
                            dr89a["Col1"] = a + 1;
                            dr89a["Col2"] = clsITRItems.Get89ACountry(dr17_1["AllowDesc"].ToString());
                            dr89a["Col3"] = dr17_1["AllowAmount"].ToString();
                            dtSal_89A.Rows.Add(dr89a);
                        }
                    }

                    sprSalary_Sheet1.Cells[a, 13].Text = dtPreSalaryMain.Rows[a]["EmplomentType"].ToString();
                    // Only the first employer's Relief89 value fills txtSal16ia. The cap on the
                    // next line is checked on every pass.
                    if (a == 0)
                        txtSal16ia.Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[a]["Relief89"].ToString()));
                    // A value above 50001 is replaced by 50000. A value of 50001 or less is kept
                    // as it is.
                    if (Conversion.Val(txtSal16ia.Text) > 50001d)
                        txtSal16ia.Text = Conversions.ToString(50000);
                    // Professional tax and entertainment allowance are summed across employers,
                    // added onto whatever the text boxes already contain.
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtPreSalaryMain.Rows[a]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtPreSalaryMain.Rows[a]["EntertainmentAllow"].ToString()));
                }
                // 10 Description
                TPITRMod1.strsql = "Select * FROM SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtPreSalaryMain.Clear();
                dtPreSalaryMain = Connect.GetTable(TPITRMod1.strsql);
                I = (short)0;
                for (j = (short)0; j <= (short)(dtPreSalaryMain.Rows.Count - 1); j++)
                {
                    // The sheet is grown before the row is classified, so an 89A relief row, which
                    // writes nothing here, can still add a spare blank row.
                    if (I >= (sprOtherAllowanceDetails_Sheet1.RowCount - 1))
                        sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                    // Descriptions starting with "Sec" are shown as they are, with the free-text
                    // column cleared. Other descriptions are stored as "OTH" with the text in
                    // column 2.
                    if (dtPreSalaryMain.Rows[j]["AllowDesc"].ToString().StartsWith("Sec"))
                    {
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 0].Text = dtPreSalaryMain.Rows[j]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 2].Text = "";
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 1].Value = Conversion.Val(dtPreSalaryMain.Rows[j]["AllowAmount"].ToString());
                        I = (short)(I + 1);
                    }
                    else if (Operators.CompareString(dtPreSalaryMain.Rows[j]["AllowDesc"].ToString(), "Income claimed for relief from taxation u/s 89A", false) == 0)
                    {
                        txtIncreliefus89A.Text = Conversions.ToString(Conversion.Val(txtIncreliefus89A.Text) + Conversion.Val(dtPreSalaryMain.Rows[j]["AllowAmount"].ToString()));
                    }
                    else
                    {
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 0].Value = "OTH";
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 2].Text = dtPreSalaryMain.Rows[j]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails_Sheet1.Cells[I, 1].Value = Conversion.Val(dtPreSalaryMain.Rows[j]["AllowAmount"].ToString());
                        I = (short)(I + 1);
                    }
                }

                // The change handler is invoked directly, with null sender and arguments, so the
                // allowance totals are recomputed from the rows just written.
                sprOtherAllowanceDetails_Change(null, null);
            }
            else
            {
                // Old Format For Salary
                // 17 Details
                TPITRMod1.strsql = "Select * from SalBasicAllowances where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmployerId";
                // Older layout: SalBasicAllowances holds the 17(1) detail lines and SalMain holds
                // one summary row per employer, both ordered by employer.
                DataTable dtSal17 = Connect.GetTable(TPITRMod1.strsql);
                // 10 Details
                TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmoloyerNo";
                dtPreSalaryMain = new DataTable();
                dtPreSalaryMain = Connect.GetTable(TPITRMod1.strsql);
                short cntOthAllow = 0;
                for (short r = (short)0, loopTo5 = (short)(dtPreSalaryMain.Rows.Count - 1); r <= loopTo5; r++)
                {
                    // dblExempt10 sums the exempt parts of this employer's detail lines. It is
                    // compared with the employer's stored AllowanceExempt below.
                    double dblExempt10 = 0d;
                    if (r >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    // Here the standard deduction is summed over every employer, not taken from
                    // the first only, and the same above-50001 cap applies after each addition.
                    txtSal16ia.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(dtPreSalaryMain.Rows[r]["StandardDed"].ToString()));
                    if (Conversion.Val(txtSal16ia.Text) > 50001d)
                        txtSal16ia.Text = Conversions.ToString(50000);
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtPreSalaryMain.Rows[r]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtPreSalaryMain.Rows[r]["EntAllowances"].ToString()));
                    sprSalary_Sheet1.Cells[r, 13].Text = dtPreSalaryMain.Rows[r]["EmpType"].ToString();
                    // In this layout EmployerId is inserted into the SQL unquoted, and the
                    // employer name also comes from EmployerDetails, not from the salary row.
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId =" + dtPreSalaryMain.Rows[r]["EmployerId"].ToString() + "";
                    var dtComAdd = Connect.GetTable(TPITRMod1.strsql);
                    if (dtComAdd.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[r, 0].Text = dtComAdd.Rows[0]["EmpName"].ToString();
                        sprSalary_Sheet1.Cells[r, 1].Text = dtComAdd.Rows[0]["TAN"].ToString();
                        sprSalary_Sheet1.Cells[r, 14].Text = dtComAdd.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[r, 15].Text = dtComAdd.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[r, 16].Text = dtComAdd.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[r, 17].Text = dtComAdd.Rows[0]["PIN"].ToString();
                    }

                    dtComAdd.Dispose();
                    // Salary Column17(1) details
                    var obj17 = new clsList2019();
                    // Detail lines are selected by the summary row's EmoloyerNo value, matched
                    // against the detail table's EmployerId column.
                    var dr17 = dtSal17.Select("EmployerId=" + dtPreSalaryMain.Rows[r]["EmoloyerNo"].ToString());
                    var dblTotal = 0d;
                    foreach (var dr17_1 in dr17)
                    {
                        if (I >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[I, 0].Text = dr17_1["EmployerId"].ToString();
                        // SalatyItem maps the stored description to the sheet's item text. When
                        // that result is "Others" or "Other Allowance", the raw description is
                        // also kept in column 3.
                        sprsal171_Sheet1.Cells[I, 1].Text = obj17.SalatyItem(dr17_1["SalDetails"].ToString());
                        sprsal171_Sheet1.Cells[I, 2].Text = dr17_1["SalTotal"].ToString();
                        if (Operators.CompareString(sprsal171_Sheet1.Cells[I, 1].Text, "Others", false) == 0 | Operators.CompareString(sprsal171_Sheet1.Cells[I, 1].Text, "Other Allowance", false) == 0)
                            sprsal171_Sheet1.Cells[I, 3].Text = dr17_1["SalDetails"].ToString();
                        dblTotal = dblTotal + Conversion.Val(dr17_1["SalTotal"].ToString());
                        I = (short)(I + 1);
                        // Any detail line with a non-zero Exempt amount is also listed as an "OTH"
                        // other-allowance row under the same description.
                        if (Conversion.Val(dr17_1["Exempt"].ToString()) != 0d)
                        {
                            if (cntOthAllow >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                                sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                            sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 0].Value = "OTH";
                            sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 2].Text = dr17_1["SalDetails"].ToString();
                            sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 1].Value = Conversion.Val(dr17_1["Exempt"].ToString());
                            dblExempt10 = dblExempt10 + Conversion.Val(dr17_1["Exempt"].ToString());
                            cntOthAllow = (short)(cntOthAllow + 1);
                        }
                    }

                    // When the detail lines do not add up to BasicAndAllo, a balancing line with
                    // no description makes up the difference. For example, BasicAndAllo 500000 and
                    // details totalling 450000 give a line of 50000 for that employer.
                    if (dblTotal != Conversion.Val(dtPreSalaryMain.Rows[r]["BasicAndAllo"].ToString()))
                    {
                        if (I >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[I, 0].Text = dtPreSalaryMain.Rows[r]["EmoloyerNo"].ToString();
                        sprsal171_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[r]["BasicAndAllo"].ToString()) - dblTotal);
                        I = (short)(I + 1);
                    }

                    // When the per-line exempt amounts do not add up to AllowanceExempt, an "Other
                    // Allowance" row holds the difference. For example, a stored 20000 against
                    // 15000 from the lines gives a row of 5000.
                    if (dblExempt10 != Conversion.Val(dtPreSalaryMain.Rows[r]["AllowanceExempt"].ToString()))
                    {
                        if (cntOthAllow >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 0].Value = "OTH";
                        sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 2].Text = "Other Allowance";
                        sprOtherAllowanceDetails_Sheet1.Cells[cntOthAllow, 1].Value = Conversion.Val(dtPreSalaryMain.Rows[r]["AllowanceExempt"].ToString()) - dblExempt10;
                        cntOthAllow = (short)(cntOthAllow + 1);
                    }

                    // The 17(1) totals are recomputed after each employer, so the salary sheet is
                    // up to date before the next employer is read.
                    sprsal171_Change(null, null);
                    // Column 17(2)
                    if (Conversion.Val(dtPreSalaryMain.Rows[r]["Perquisite"].ToString()) != 0d)
                    {
                        sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[0, 0].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[r]["EmoloyerNo"].ToString()));
                        sprSal172_Sheet1.Cells[0, 1].Text = "Others";
                        sprSal172_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtPreSalaryMain.Rows[r]["Perquisite"].ToString()));
                        sprSal172_Sheet1.Cells[0, 3].Text = "Other Allowance";
                    }

                    // Both handlers run once per employer, after that employer's perquisites and
                    // allowances have been written.
                    sprsal172_Change(null, null);
                    sprOtherAllowanceDetails_Change(null, null);
                }
            }

            // Salary Details Calculation
            sprSalary_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0));

            // Filling Assessee Housing Details
            TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
            // Clears the cell data from column 1 onward, leaving column 0 of the house-property
            // sheet in place. Each saved property then fills one column, starting at column 1.
            sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, true);
            DataTable dtHPStandard = Connect.GetTable(TPITRMod1.strsql);
            string strAssStatus;
            if (dtHPStandard.Rows.Count > 0)
            {
                for (int k = 0, loopTo6 = dtHPStandard.Rows.Count - 1; k <= loopTo6; k++)
                {
                    strAssStatus = "";
                    // When the property's column would fall outside the sheet, HPAdvanceNext is
                    // called before any cell is written.
                    if (k + 1 >= sprHouseProperty_Sheet1.ColumnCount)
                        HPAdvanceNext();
                    dblOSAnnualVal = 0d;
                    // Rows of a property column: 0 to 3 address, city, state and PIN; 4 and 5
                    // co-ownership flag and share; 6 type; 9 annual value; 10 unrealised rent; 11
                    // municipal tax; 16 deduction; 18 arrears; 20 to 22 country, zip and owner.
                    sprHouseProperty_Sheet1.Cells[0, k + 1].Text = dtHPStandard.Rows[k]["Address"].ToString();
                    sprHouseProperty_Sheet1.Cells[1, k + 1].Text = dtHPStandard.Rows[k]["City"].ToString();
                    sprHouseProperty_Sheet1.Cells[2, k + 1].Text = dtHPStandard.Rows[k]["State"].ToString();
                    sprHouseProperty_Sheet1.Cells[3, k + 1].Text = dtHPStandard.Rows[k]["Pin"].ToString();
                    // A blank country is shown as "INDIA-91". A blank owner is set through Value
                    // to "SE" rather than through Text.
                    if (Operators.CompareString(dtHPStandard.Rows[k]["CountryName"].ToString(), "", false) == 0)
                        sprHouseProperty_Sheet1.Cells[20, k + 1].Text = "INDIA-91";
                    else
                        sprHouseProperty_Sheet1.Cells[20, k + 1].Text = dtHPStandard.Rows[k]["CountryName"].ToString();
                    sprHouseProperty_Sheet1.Cells[21, k + 1].Text = dtHPStandard.Rows[k]["ZipCode"].ToString();
                    if (Operators.CompareString(dtHPStandard.Rows[k]["PropertyOwner"].ToString(), "", false) != 0)
                    {
                        sprHouseProperty_Sheet1.Cells[22, k + 1].Text = dtHPStandard.Rows[k]["PropertyOwner"].ToString();
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[22, k + 1].Value = "SE";
                    }

                    // A DBNull co-ownership flag is stored as false, so row 4 always gets a value.
                    sprHouseProperty_Sheet1.Cells[4, k + 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtHPStandard.Rows[k]["IsPropertyCoOwned"])), false, RuntimeHelpers.GetObjectValue(dtHPStandard.Rows[k]["IsPropertyCoOwned"])));
                    string strOwPer;
                    strOwPer = dtHPStandard.Rows[k]["YourPercentage"].ToString();
                    strOwPer = strOwPer.Replace("%", "").Trim();
                    // The share is read as a percentage and stored as a fraction. "50%" becomes
                    // "50" after the sign is removed, then 0.5.
                    sprHouseProperty_Sheet1.Cells[5, k + 1].Value = Conversion.Val(strOwPer) / 100d;
                    // When the property is not co-owned, or the flag cell shows nothing, the share
                    // is forced to 1, meaning full ownership.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, k + 1].Value, "False", false), Operators.CompareString(sprHouseProperty_Sheet1.Cells[4, k + 1].Text, "", false) == 0)))
                        sprHouseProperty_Sheet1.Cells[5, k + 1].Value = 1;
                    // A positive PercentLetOut makes the property "Let Out". Otherwise a positive
                    // PercentSO makes it self-occupied or deemed let out. With neither, row 6
                    // stays as cleared.
                    if (Conversion.Val(dtHPStandard.Rows[k]["PercentLetOut"].ToString()) > 0d)
                    {
                        // Let Out
                        sprHouseProperty_Sheet1.Cells[6, k + 1].Text = "Let Out";
                        // strAssStatus keeps the let-out figure as text. It is empty for every
                        // other property type and is used as a multiplier for annual value and
                        // municipal tax.
                        strAssStatus = Conversions.ToString(Conversion.Val(dtHPStandard.Rows[k]["PercentLetOut"].ToString()));
                    }
                    else if (Conversion.Val(dtHPStandard.Rows[k]["PercentSO"].ToString()) > 0d)
                    {
                        // Self Occupied
                        if (Operators.CompareString(dtHPStandard.Rows[k]["DeemedTobeLetout"].ToString(), "Deemed to be let out", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, k + 1].Text = "Deemed let out";
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[6, k + 1].Text = "Self-Occupied";
                        }
                    }
                    // Annual Value
                    sprHouseProperty_Sheet1.Cells[9, k + 1].Value = Conversion.Val(dtHPStandard.Rows[k]["RentReceived"].ToString());
                    // Row 9 starts as rent received. It is replaced only when the stored annual
                    // letable value exceeds that rent.
                    dblOSAnnualVal = Conversion.Val(dtHPStandard.Rows[k]["AnnualLatableValue"].ToString());
                    if (dblOSAnnualVal > Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, k + 1].Value)))
                    {
                        // The multiplier is the let-out figure, or 1 when that figure is zero or
                        // empty. For a self-occupied property with letable value 120000 and rent
                        // 100000, the factor is 1 and row 9 becomes 120000.
                        dblOSAnnualVal = Conversions.ToDouble(Operators.MultiplyObject(dblOSAnnualVal, Interaction.IIf(Conversion.Val(strAssStatus) == 0d, 1, Conversion.Val(strAssStatus))));
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, k + 1].Value)) < dblOSAnnualVal)
                            sprHouseProperty_Sheet1.Cells[9, k + 1].Value = dblOSAnnualVal;
                    }

                    sprHouseProperty_Sheet1.Cells[10, k + 1].Value = Conversion.Val(dtHPStandard.Rows[k]["UnRealizedRent"].ToString());
                    // Municipal tax is multiplied by the same factor and rounded through a
                    // late-bound call to Math.Round.
                    sprHouseProperty_Sheet1.Cells[11, k + 1].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(Conversion.Val(dtHPStandard.Rows[k]["MunicipalTax"].ToString()), Interaction.IIf(Conversion.Val(strAssStatus) == 0d, 1, Conversion.Val(strAssStatus))) }, null, null, null));
                    sprHouseProperty_Sheet1.Cells[16, k + 1].Value = Conversion.Val(dtHPStandard.Rows[k]["TotalDeduction"].ToString());
                    // Under the new regime, a self-occupied property's total deduction is forced
                    // to 0 whatever was stored.
                    if (blnNewTaxRegime & Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, k + 1].Text, "Self-Occupied", false) == 0)
                        sprHouseProperty_Sheet1.Cells[16, k + 1].Value = 0;
                    sprHouseProperty_Sheet1.Cells[18, k + 1].Value = Conversion.Val(dtHPStandard.Rows[k]["ArrearsRent"].ToString());
                    // Each column is calculated right after its inputs are written, and the
                    // sheet-wide change handler runs once after the last property.
                    HPCalculation((short)(k + 1));
                }

                sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
            }

            // Only co-owner rows with HPNo above 0 are loaded, ordered by property number, into a
            // sheet cleared from row 0, column 0.
            TPITRMod1.strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' and HPNo>0 order by HPNO";
            dtHPStandard.Clear();
            dtHPStandard = Connect.GetTable(TPITRMod1.strsql);
            sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, true);
            j = (short)0;
            for (short intcnt = (short)0, loopTo7 = (short)(dtHPStandard.Rows.Count - 1); intcnt <= loopTo7; intcnt++)
            {
                // This sheet grows only when the next row is past the end, so no spare blank row
                // is kept, unlike most other sheets here.
                if (j >= sprITR2CoOwnerProp_Sheet1.RowCount)
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = dtHPStandard.Rows[intcnt]["HPNo"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = dtHPStandard.Rows[intcnt]["NameOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = dtHPStandard.Rows[intcnt]["PANOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = dtHPStandard.Rows[intcnt]["AadharOfCowner"].ToString();
                string strsharP;
                // Shares here stay as whole percentages. "33.5 %" becomes 33.5, while the property
                // sheet above stores fractions.
                strsharP = dtHPStandard.Rows[intcnt]["SharePercent"].ToString();
                strsharP = strsharP.Replace("%", "").Trim();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(strsharP));
                j = (short)(j + 1);
            }

            // Tenants are keyed on the assessee number written as a quoted literal. Rows are
            // ordered by property number.
            TPITRMod1.strsql = "select * from HPTenantDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' order by HPNO";
            dtHPStandard.Clear();
            dtHPStandard = Connect.GetTable(TPITRMod1.strsql);
            sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, true);
            j = (short)0;
            for (short intcnt = (short)0, loopTo8 = (short)(dtHPStandard.Rows.Count - 1); intcnt <= loopTo8; intcnt++)
            {
                // The sheet is grown using the source row index intcnt, but rows are written at j.
                // Only tenants with a name or a PAN are written, so skipped rows leave no gaps.
                if (intcnt >= sprTenantDetails_Sheet1.RowCount)
                    sprTenantDetails_Sheet1.RowCount += 1;
                if (Operators.CompareString(dtHPStandard.Rows[intcnt]["NameOfTenant"].ToString(), "", false) != 0 | Operators.CompareString(dtHPStandard.Rows[intcnt]["PANOfTenant"].ToString(), "", false) != 0)
                {
                    sprTenantDetails_Sheet1.Cells[j, 0].Text = dtHPStandard.Rows[intcnt]["HPNo"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 1].Text = dtHPStandard.Rows[intcnt]["NameOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 2].Text = dtHPStandard.Rows[intcnt]["PANOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 3].Text = dtHPStandard.Rows[intcnt]["AadharOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 4].Text = dtHPStandard.Rows[intcnt]["TANOfTenant"].ToString();
                    j = (short)(j + 1);
                }
            }

            // Filling Assessee Company Details
            TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            // Director rows land at the same index as their source row, ordered by RowID.
            dtHPStandard.Clear();
            dtHPStandard = Connect.GetTable(TPITRMod1.strsql);
            for (short cmpy = (short)0, loopTo9 = (short)(dtHPStandard.Rows.Count - 1); cmpy <= loopTo9; cmpy++)
            {
                if (cmpy >= sprDirector_Sheet1.RowCount - 1)
                    sprDirector_Sheet1.RowCount += 1;
                sprDirector_Sheet1.Cells[cmpy, 0].Text = dtHPStandard.Rows[cmpy]["DirName"].ToString();
                sprDirector_Sheet1.Cells[cmpy, 1].Text = dtHPStandard.Rows[cmpy]["ComType"].ToString();
                sprDirector_Sheet1.Cells[cmpy, 2].Text = dtHPStandard.Rows[cmpy]["DirPAN"].ToString();
                sprDirector_Sheet1.Cells[cmpy, 3].Text = dtHPStandard.Rows[cmpy]["ShareType"].ToString();
                sprDirector_Sheet1.Cells[cmpy, 4].Text = dtHPStandard.Rows[cmpy]["DirDIN"].ToString();
            }

            // The directorship answer becomes "Yes" when any director row has content. It is never
            // set to "No" here.
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
                cboDirector.Text = "Yes";

            // Filling Assessee Unlisted Shares
            TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            // Share counts, dates and prices go into Value as text strings, not as parsed numbers.
            dtHPStandard.Clear();
            dtHPStandard = Connect.GetTable(TPITRMod1.strsql);
            for (short cmpy = (short)0, loopTo10 = (short)(dtHPStandard.Rows.Count - 1); cmpy <= loopTo10; cmpy++)
            {
                if (cmpy >= sprUnlisted_Sheet1.RowCount - 1)
                    sprUnlisted_Sheet1.RowCount += 1;
                sprUnlisted_Sheet1.Cells[cmpy, 0].Text = dtHPStandard.Rows[cmpy]["ComName"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 1].Text = dtHPStandard.Rows[cmpy]["ComType"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 2].Text = dtHPStandard.Rows[cmpy]["ComPAN"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 3].Value = dtHPStandard.Rows[cmpy]["OP_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 4].Value = dtHPStandard.Rows[cmpy]["OP_CostAqu"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 5].Value = dtHPStandard.Rows[cmpy]["Acq_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 6].Value = dtHPStandard.Rows[cmpy]["Acq_Date"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 7].Value = dtHPStandard.Rows[cmpy]["Acq_FVPS"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 8].Value = dtHPStandard.Rows[cmpy]["Acq_IssuePriceShare"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 9].Value = dtHPStandard.Rows[cmpy]["Acq_PurchasePrice"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 10].Value = dtHPStandard.Rows[cmpy]["ST_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 11].Value = dtHPStandard.Rows[cmpy]["ST_SalesPrice"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 12].Value = dtHPStandard.Rows[cmpy]["CB_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[cmpy, 13].Value = dtHPStandard.Rows[cmpy]["CB_Acquisition"].ToString();
            }

            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
                cboUnlisted.Text = "Yes";
            // When the assessee row exists, neither combo has an answer, and AssDirector is
            // anything other than "No" (including blank), both questions are answered "Yes".
            if (dtAssesseeInfo.Rows.Count > 0 && Operators.CompareString(cboUnlisted.Text, "", false) == 0 & Operators.CompareString(cboDirector.Text, "", false) == 0 & Operators.CompareString(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
            {
                cboUnlisted.Text = "Yes";
                cboDirector.Text = "Yes";
            }
            // Other Sources
            dblDTAAInc = 0d;
            // The DTAA income and tax totals are form fields. They are reset here and rebuilt only
            // from OS_SPI rows while the other-sources loop runs.
            dblDTAATax = 0d;
            dblDividendIncomeUS56_1 = 0d;
            // Each OthIncome row carries a source name, an extra info text, gross income,
            // expenses, taxable amount and MinorNo, with the same quoted-number key as the tenant
            // query.
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,MinorNo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            DataTable dtPreOth = new DataTable();
            dtPreOth = Connect.GetTable(TPITRMod1.strsql);
            // i restarts at 0, so special-rate rows are written from the top of sprOSSI.
            i = (short)0;
            for (short a = (short)0, loopTo11 = (short)(dtPreOth.Rows.Count - 1); a <= loopTo11; a++)
            {
                string stroth;
                // Source names are upper-cased, so the exact-name comparisons below are written in
                // capitals and do not depend on stored case.
                stroth = Strings.UCase(dtPreOth.Rows[a]["strOthIncomeSource"].ToString());
                // MinorNo "0" marks the assessee's own income, which goes through the full
                // classification. MinorNo "1" is only used for its dividends, and any other
                // MinorNo is ignored.
                if (Operators.CompareString(dtPreOth.Rows[a]["MinorNo"].ToString(), "0", false) == 0)
                {
                    string strOthInfo = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                    // sprOSOther is grown before classification, so rows that end up elsewhere can
                    // still add a blank row.
                    if (b >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    // Most recognised sources add their gross income to a text box or accumulator
                    // and their expenses to the section 57 total, so each classified row is
                    // counted once.
                    if (Operators.CompareString(stroth, "BANK SAVING A/C INTEREST", false) == 0)
                    {
                        txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "POST OFFICE INTEREST", false) == 0)
                    {
                        // Post-office interest uses the taxable amount, not gross income.
                        // OthIncOthInfo "True" sends it to term deposits, and any other value
                        // sends it to savings.
                        if (Operators.CompareString(dtPreOth.Rows[a]["OthIncOthInfo"].ToString(), "True", false) != 0)
                        {
                            txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else
                        {
                            txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }

                        // When taxable and gross differ, the difference is listed as an exempt
                        // "Post Office Interest" row. Gross 5000 with taxable 3500 gives an exempt
                        // row of 1500.
                        if (Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()) != Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()))
                        {
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                            // The next row is the current non-empty row count. With 3 filled rows,
                            // sprCount is 2 and then becomes 3. With none filled, -1 becomes 0.
                            short sprCount = (short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
                            if (sprCount < 0)
                                sprCount = 0;
                            else
                                sprCount = (short)(sprCount + 1);
                            sprOtherExemptDetails_Sheet1.Cells[sprCount, 0].Value = "OTH";
                            sprOtherExemptDetails_Sheet1.Cells[sprCount, 2].Text = "Post Office Interest";
                            sprOtherExemptDetails_Sheet1.Cells[sprCount, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()) - Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                    }
                    else if (Operators.CompareString(stroth, "INTEREST ON FIXED DEPOSITES", false) == 0)
                    {
                        txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "INTEREST ON FIXED(TERM) DEPOSITES", false) == 0)
                    {
                        txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "BANK FDR INTEREST", false) == 0)
                    {
                        txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "INTEREST ON IT REFUND", false) == 0)
                    {
                        txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "INTEREST FROM COOPERATIVE SOCIETY", false) == 0)
                    {
                        txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "PPF INTEREST", false) == 0)
                    {
                        // PPF interest is skipped entirely: nothing is added and its expenses are
                        // not counted.
                        continue;
                    }
                    else if (Operators.CompareString(stroth, "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG", false) == 0)
                    {
                        dblIncCarbonCreditTrans115BBG = dblIncCarbonCreditTrans115BBG + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "INTEREST ON COMPENSATION OR ENHANCED COMPENSATION U/S 56(2)(VIII)", false) == 0)
                    {
                        // Interest on compensation adds its taxable amount to other interest, and
                        // its expenses are not added to the section 57 total.
                        txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                    }
                    else if (Operators.CompareString(stroth, "INTEREST ON GOLD MONETISATION SCHEME U/S [10(15)(VI)]", false) == 0)
                    {
                        // Gold monetisation interest is skipped in the same way as PPF interest.
                        continue;
                    }
                    else if (Operators.CompareString(stroth, "DEEMED INCOME U/S 115BBE", false) == 0)
                    {
                        // Each 115BBE sub-type is assigned, not added, so a later row with the
                        // same info text replaces an earlier one. An unrecognised info text writes
                        // nothing, but its expenses still count.
                        if (Operators.CompareString(strOthInfo, "Cash credits u/s 68", false) == 0)
                        {
                            txtOS68.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(strOthInfo, "Unexplained investments u/s 69", false) == 0)
                        {
                            txtOS69.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(strOthInfo, "Unexplained money etc. u/s 69A", false) == 0)
                        {
                            txtOS69A.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(strOthInfo, "Undisclosed investments etc. u/s 69B", false) == 0)
                        {
                            txtOS69B.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(strOthInfo, "Unexplained expenditurte etc. u/s 69C", false) == 0)
                        {
                            txtOS69C.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(strOthInfo, "Amount borrowed or repaid on hundi u/s 69D", false) == 0)
                        {
                            txtOS69D.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }

                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "INVESTMENT INCOME U/S 115E(A)", false) == 0)
                    {
                        // 115E investment income is held back and written as a special-rate row
                        // after the minor-income section.
                        dblInvestmentIncome115E = dblInvestmentIncome115E + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                        dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                    }
                    else if (Operators.CompareString(stroth, "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES", false) == 0)
                    {
                        // Pass-through income whose info text contains "EXEMPT", in any case, is
                        // skipped entirely.
                        if (Strings.UCase(strOthInfo).Contains("EXEMPT"))
                        {
                            continue;
                        }

                        txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                    }
                    else
                    {
                        // The sources in this chain mostly feed dedicated text boxes or accrual
                        // cells. Apart from the named exceptions, they do not add to the section
                        // 57 expense total.
                        if (Operators.CompareString(stroth, "RETIREMENT BENEFIT IN A NOTIFIED COUNTRY U/S 89A", false) == 0)
                        {
                            TPITRMod1.strsql = "select * from Retirementbenefit89A  where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                            DataTable dtOFSSOS = Connect.GetTable(TPITRMod1.strsql);
                            // Notified-country 89A details come from Retirementbenefit89A, not
                            // from this row's amounts, and are reloaded each time such a row is
                            // met.
                            for (short sprCount = (short)0, loopTo12 = (short)(dtOFSSOS.Rows.Count - 1); sprCount <= loopTo12; sprCount++)
                            {
                                if (sprCount >= sprOS89A_Sheet1.RowCount - 1)
                                    sprOS89A_Sheet1.RowCount += 1;
                                sprOS89A_Sheet1.Cells[sprCount, 0].Text = dtOFSSOS.Rows[sprCount]["IncDesc"].ToString();
                                sprOS89A_Sheet1.Cells[sprCount, 1].Text = dtOFSSOS.Rows[sprCount]["IncAmount"].ToString();
                            }

                            sprOS89A_Change(null, null);
                            // Cell (9, 5) of the accrual sheet receives the notified 89A total,
                            // read from the text box that the sheet handler just recalculated.
                            sprOSAccruDtls_Sheet1.Cells[9, 5].Value = Conversion.Val(txtOSNotified89A.Text);
                            dtOFSSOS.Dispose();
                        }
                        else if (Operators.CompareString(stroth, "RETIREMENT BENEFIT IN A OTHER THAN NOTIFIED COUNTRY U/S 89A", false) == 0)
                        {
                            txtOSOthNotified89A.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INCOME TAXABLE DURING THE PREVIOUS YEAR ON WHICH RELIEF U/S 89A WAS CLAIMED IN ANY EARLIER PREVIOUS YEAR", false) == 0)
                        {
                            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)", false) == 0)
                        {
                            // Each dividend section below adds to its total and records the same
                            // amount in one accrual period. Rows 3, 4, 7, 5 and 6 belong to
                            // 115A(1)(a)(i), 115A(1)(a)(A), 115AD(1)(i), 115AC(1)(b) and
                            // 115ACA(1)(a) respectively.
                            dblDividendIncomeUS56_1 = dblDividendIncomeUS56_1 + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                            // The info text must match one of five period labels exactly. The
                            // period cell is assigned, not added, so two rows in the same period
                            // keep only the later amount.
                            if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)", false) == 0)
                        {
                            // These dividend totals are form fields, not locals, and nothing in
                            // this method resets them before they are added to.
                            dblDividendIncome115A1AA = dblDividendIncome115A1AA + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)", false) == 0)
                        {
                            dblDividendIncome115AD1I = dblDividendIncome115AD1I + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)", false) == 0)
                        {
                            dblDividendIncome115AC1B = dblDividendIncome115AC1B + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)", false) == 0)
                        {
                            dblDividendIncome115ACA1A = dblDividendIncome115ACA1A + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)", false) == 0)
                        {
                            // The 56(2)(xii) and 56(2)(xiii) receipts are summed into their own
                            // text boxes, and their expenses are not counted.
                            txtSec562XII.Text = Conversions.ToString(Conversion.Val(txtSec562XII.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "ANY SUM RECEIVED,INCLUDING THE AMOUNT ALLOCATED BY WAY OF BONUS,AT ANY TIME DURING A PREVIOUS YEAR,UNDER A LIFE INSURANCE POLICY REFERRED TO IN SECTION 56(2)(XIII)", false) == 0)
                        {
                            txtSec562XIII.Text = Conversions.ToString(Conversion.Val(txtSec562XIII.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(11)", false) == 0)
                        {
                            // The four provident-fund interest cases each sum into their own text
                            // box, chosen by section and proviso.
                            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(11)", false) == 0)
                        {
                            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(12)", false) == 0)
                        {
                            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(12)", false) == 0)
                        {
                            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]", false) == 0)
                        {
                            // Both royalty variants are summed into one total, later written as a
                            // single special-rate row.
                            dblRoyaltyIncUS9_1VIA = dblRoyaltyIncUS9_1VIA + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]", false) == 0)
                        {
                            dblRoyaltyIncUS9_1VIA = dblRoyaltyIncUS9_1VIA + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "OTHER DIVIDEND", false) == 0)
                        {
                            // All three ordinary dividend names are summed into one total, which
                            // later feeds the dividend display and the 57(i) accrual.
                            dblDividendIncome = dblDividendIncome + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "DIVIDEND", false) == 0)
                        {
                            dblDividendIncome = dblDividendIncome + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0)
                        {
                            dblDividendIncome = dblDividendIncome + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "DIVIDEND INCOME U/S 2(22)(E)", false) == 0)
                        {
                            // Deemed dividends under 2(22)(e) are kept apart from other dividends,
                            // in their own text box.
                            txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "INCOME CHARGEABLE TO SPECIAL RATES IN INDIA AS PER DTAA", false) == 0)
                        {
                            // The DTAA rows in OS_SPI are loaded in full each time a DTAA source
                            // row is met.
                            TPITRMod1.strsql = "select * from OS_SPI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                            DataTable dtOFSSDTA = Connect.GetTable(TPITRMod1.strsql);
                            for (short sprCount = (short)0, loopTo13 = (short)(dtOFSSDTA.Rows.Count - 1); sprCount <= loopTo13; sprCount++)
                            {
                                if (sprCount >= sprOS2_Sheet1.RowCount - 1)
                                    sprOS2_Sheet1.RowCount += 1;
                                sprOS2_Sheet1.Cells[sprCount, 0].Text = Conversions.ToString(Conversion.Val(dtOFSSDTA.Rows[sprCount]["OSIncome"].ToString()));
                                // The DTAA income and tax totals sum the OSIncome and TotTax
                                // columns over all OS_SPI rows.
                                dblDTAAInc = dblDTAAInc + Conversion.Val(dtOFSSDTA.Rows[sprCount]["OSIncome"].ToString());
                                dblDTAATax = dblDTAATax + Conversion.Val(dtOFSSDTA.Rows[sprCount]["TotTax"].ToString());
                                sprOS2_Sheet1.Cells[sprCount, 2].Text = dtOFSSDTA.Rows[sprCount]["OS_CountryName"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 3].Text = dtOFSSDTA.Rows[sprCount]["OS_CountryCode"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 4].Text = dtOFSSDTA.Rows[sprCount]["OS_Article"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 5].Text = dtOFSSDTA.Rows[sprCount]["RateperTreaty"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 6].Text = dtOFSSDTA.Rows[sprCount]["TRCobtained"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 7].Text = dtOFSSDTA.Rows[sprCount]["SecITAct"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 8].Text = dtOFSSDTA.Rows[sprCount]["RateITAct"].ToString();
                                sprOS2_Sheet1.Cells[sprCount, 9].Text = dtOFSSDTA.Rows[sprCount]["AppRate"].ToString();
                                string stros2;
                                stros2 = dtOFSSDTA.Rows[sprCount]["IncType"].ToString();
                                // IncType picks the schedule code in column 1: "1a" dividend, "1b"
                                // interest, "1c" rent, "1d" 56(2)(x), "2a" 115BB winnings, "2d"
                                // other special rate and "2e" pass-through. An unmatched type
                                // leaves column 1 blank.
                                switch (stros2)
                                {
                                    case "Dividend":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "1a";
                                            dblDividendIncome = dblDividendIncome + Conversion.Val(dtOFSSDTA.Rows[sprCount]["OSIncome"].ToString());
                                            // Cell (8, 5) is assigned, not added, so with several
                                            // DTAA dividend rows it keeps the last one.
                                            sprOSAccruDtls_Sheet1.Cells[8, 5].Value = Conversion.Val(dtOFSSDTA.Rows[sprCount]["OSIncome"].ToString());
                                            break;
                                        }
                                    case "Interest":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "1b";
                                            txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtOFSSDTA.Rows[sprCount]["OSIncome"].ToString()));
                                            break;
                                        }
                                    case "Rent Income":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "1c";
                                            txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                            break;
                                        }
                                    case "Income of the nature referred to in section 56(2)(x)":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "1d";
                                            break;
                                        }
                                    case "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "2a";
                                            txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                            break;
                                        }
                                    case "Any other income chargeable at special rate":
                                        {
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "2d";
                                            break;
                                        }
                                    case "Pass through income":
                                        {
                                            txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                            sprOS2_Sheet1.Cells[sprCount, 1].Text = "2e";
                                            break;
                                        }
                                }

                                // The DTAA sheet handler runs after every row written, not once at
                                // the end.
                                spros2_Change(null, null);
                            }
                        }
                        else if (Operators.CompareString(stroth, "INCOME FROM OWNING RACE HORSES", false) == 0)
                        {
                            // Race-horse receipts and their expenses go to their own pair of text
                            // boxes instead of the section 57 total.
                            txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "DEEMED INCOME CHARGEABLE TO TAX U/S 59", false) == 0)
                        {
                            // Deemed income under section 59 about race horses is written to the
                            // same text box as the section 58 race-horse case below.
                            if (Operators.CompareString(strOthInfo, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed59.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                        }
                        else if (Operators.CompareString(stroth, "DEDUCTION NOT ALLOWABLE U/S 58", false) == 0)
                        {
                            if (Operators.CompareString(strOthInfo, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed58.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            }

                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "INCOME FROM PATENT U/S 115BBF", false) == 0)
                        {
                            dblIncPatent115BBF = dblIncPatent115BBF + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "FAMILY PENSION", false) == 0)
                        {
                            // The family-pension deduction is gross minus taxable. With gross
                            // 30000 and taxable 15000 it is 15000.
                            txtFamilyPension.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                            txtDeductionUs57iia.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()) - Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()));
                        }
                        else if (Operators.CompareString(stroth, "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", false) == 0)
                        {
                            // Both the immovable-property source and the 56(2)(x) source read the
                            // same grouped OthIncomeImmovable totals, and only when this row's
                            // income is positive.
                            if (Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()) > 0d)
                            {
                                // One summed Difference per AssetType. Money, the two
                                // without-consideration kinds and other inadequate consideration
                                // have their own boxes, and any other type goes to immovable
                                // inadequate consideration.
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                DataTable dtOFSSOS = Connect.GetTable(TPITRMod1.strsql);
                                for (short sprCount = (short)0, loopTo14 = (short)(dtOFSSOS.Rows.Count - 1); sprCount <= loopTo14; sprCount++)
                                {
                                    string stros;
                                    stros = dtOFSSOS.Rows[sprCount]["AssetType"].ToString();
                                    if (Operators.CompareString(stros, "Money", false) == 0)
                                    {
                                        txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "ImmovableWithoutConsideration", false) == 0)
                                    {
                                        txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "OthWithoutConsideration", false) == 0)
                                    {
                                        txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "OthInadequateConsideration", false) == 0)
                                    {
                                        txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else
                                    {
                                        txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                }

                                dtOFSSOS.Dispose();
                            }

                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (Operators.CompareString(stroth, "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)", false) == 0)
                        {
                            if (Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()) > 0d)
                            {
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                DataTable dtOFSSOS = Connect.GetTable(TPITRMod1.strsql);
                                for (short sprCount = (short)0, loopTo15 = (short)(dtOFSSOS.Rows.Count - 1); sprCount <= loopTo15; sprCount++)
                                {
                                    string stros;
                                    stros = dtOFSSOS.Rows[sprCount]["AssetType"].ToString();
                                    if (Operators.CompareString(stros, "Money", false) == 0)
                                    {
                                        txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "ImmovableWithoutConsideration", false) == 0)
                                    {
                                        txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "OthWithoutConsideration", false) == 0)
                                    {
                                        txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else if (Operators.CompareString(stros, "OthInadequateConsideration", false) == 0)
                                    {
                                        txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                    else
                                    {
                                        txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtOFSSOS.Rows[sprCount]["Difference"].ToString()));
                                    }
                                }

                                dtOFSSOS.Dispose();
                            }

                            dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                        }
                        else if (!stroth.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !stroth.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") && !Strings.UCase(strOthInfo).Contains("EXEMPT"))
                        {
                            // The remaining sources are classified by substring, and the order
                            // matters: a name containing "INTEREST" is treated as interest before
                            // "RENT" is tested, and the exact 115BBJ name is matched before the
                            // general "WINNINGS" test.
                            if (stroth.Contains("INTEREST"))
                            {
                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                            }
                            else if (stroth.Contains("RENT"))
                            {
                                // The raw OthIncome and OthIncExpenses values are added as
                                // objects, not through Val, to the rental total and the expense
                                // total.
                                txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), dtPreOth.Rows[a]["OthIncome"]));
                                dblExpensesSec57 = Conversions.ToDouble(Operators.AddObject(dblExpensesSec57, dtPreOth.Rows[a]["OthIncExpenses"]));
                            }
                            else if (Operators.CompareString(stroth, "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ", false) == 0)
                            {
                                // Online-game winnings go to accrual row 1, and other winnings go
                                // to row 0. Period columns 1 to 5 follow the same labels as the
                                // dividends.
                                txtWinningonlinegame.Text = Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                                if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                            }
                            else if (stroth.Contains("WINNINGS"))
                            {
                                txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), dtPreOth.Rows[a]["OthIncome"]));
                                string strDiv = dtPreOth.Rows[a]["OthIncOthInfo"].ToString();
                                if (Operators.CompareString(strDiv, "Up to 15/6", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/6 to 15/9", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/9 to 15/12", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/12 to 15/3", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                                else if (Operators.CompareString(strDiv, "From 16/3 to 31/3", false) == 0)
                                {
                                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString()));
                                }
                            }
                            else if (Conversion.Val(dtPreOth.Rows[a]["OthIncTaxable"].ToString()) != 0d & !Strings.UCase(strOthInfo).Contains("EXEMPT"))
                            {
                                // A source name longer than 50 characters is cut to its first 49
                                // before it is shown in the other-income sheet.
                                if (Strings.Len(stroth) > 50)
                                    sprOSOther_Sheet1.Cells[(int)b, 0].Text = stroth.Substring(0, 49);
                                else
                                    sprOSOther_Sheet1.Cells[(int)b, 0].Text = stroth;
                                sprOSOther_Sheet1.Cells[(int)b, 1].Value = Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                                b = (short)(b + 1);
                                dblExpensesSec57 = dblExpensesSec57 + Conversion.Val(dtPreOth.Rows[a]["OthIncExpenses"].ToString());
                            }
                        }
                    }
                }
                else if (Operators.CompareString(dtPreOth.Rows[a]["MinorNo"].ToString(), "1", false) == 0 && (Operators.CompareString(stroth, "OTHER DIVIDEND", false) == 0 | Operators.CompareString(stroth, "DIVIDEND", false) == 0 | Operators.CompareString(stroth, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0))
                {
                    // Dividends recorded for MinorNo "1" are only totalled here and reconciled
                    // against the clubbed income later.
                    dblDividendOthThan22e = dblDividendOthThan22e + Conversion.Val(dtPreOth.Rows[a]["OthIncome"].ToString());
                }
            }

            // Each non-zero dividend total adds one row of code and amount to sprOSSI, in this
            // fixed order. The first test is for non-zero and the others test for positive.
            if (dblDividendIncomeUS56_1 != 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblDividendIncomeUS56_1;
                i = (short)(i + 1);
            }

            if (dblDividendIncome115A1AA > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblDividendIncome115A1AA;
                i = (short)(i + 1);
            }

            if (dblDividendIncome115AC1B > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblDividendIncome115AC1B;
                i = (short)(i + 1);
            }

            if (dblDividendIncome115ACA1A > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5ACA1a";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblDividendIncome115ACA1A;
                i = (short)(i + 1);
            }

            if (dblDividendIncome115AD1I > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblDividendIncome115AD1I;
                i = (short)(i + 1);
            }

            // Common expenses: depreciation is summed into its own box, and the 89A relief amount
            // and the 57(i) dividend interest are assigned to theirs. Every other description adds
            // to the section 57 total.
            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtPreOth = new DataTable();
            dtPreOth = Connect.GetTable(TPITRMod1.strsql);
            for (short a1 = (short)0, loopTo16 = (short)(dtPreOth.Rows.Count - 1); a1 <= loopTo16; a1++)
            {
                object odesc1 = dtPreOth.Rows[a1]["ExpenseDescription"];
                if (Operators.ConditionalCompareObjectEqual(odesc1, "Depreciation", false))
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dtPreOth.Rows[a1]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(odesc1, "Income claimed for relief from taxation u/s 89A", false))
                {
                    txtIncreliefus89AOS.Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a1]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(odesc1, "Dividend u/s 57(i)", false))
                {
                    txtUsrIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(dtPreOth.Rows[a1]["Amount"])));
                }
                else
                {
                    // Only this branch feeds dblExpensesSec57, which is written to its text box
                    // after the remaining special-rate rows.
                    dblExpensesSec57 += Conversion.Val(RuntimeHelpers.GetObjectValue(dtPreOth.Rows[a1]["Amount"]));
                }
            }

            // Minor Income
            TPITRMod1.strsql = "Select * From OthPersonIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
            dtPreOth = new DataTable();
            dtPreOth = Connect.GetTable(TPITRMod1.strsql);
            // cnt continues after any post-office exempt rows already on the sheet, so minor
            // exemptions are appended below them.
            int cnt = sprOtherExemptDetails_Sheet1.NonEmptyRowCount;
            var dblBankSaving80TTA = 0.0;
            var intRowCnt = 0;
            for (short a = (short)0, loopTo17 = (short)(dtPreOth.Rows.Count - 1); a <= loopTo17; a++)
            {
                // Both sheets grow only when the index is past the end, before the row is written.
                if (cnt >= sprOtherExemptDetails_Sheet1.RowCount)
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                if (intRowCnt >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[intRowCnt, 0].Text = dtPreOth.Rows[a]["MinorName"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 1].Text = dtPreOth.Rows[a]["MinorPAN"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 2].Text = dtPreOth.Rows[a]["MinorAadhar"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 3].Text = dtPreOth.Rows[a]["Relation"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value = Conversion.Val(dtPreOth.Rows[a]["Income"].ToString());
                sprMinorIncome_Sheet1.Cells[intRowCnt, 5].Value = "OS";
                // Only the old regime applies the per-minor exemption of 1500. Under the new
                // regime the full income is shown and no exempt row is added.
                if (blnNewTaxRegime == false)
                {
                    // Income above 1500 shows the excess and lists 1500 as exempt, so 4000 shows
                    // 2500. Income of 1500 or less shows 0 and the whole amount is exempt. Only
                    // the first case adds the minor's 80TTA savings interest.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value)) > 1500d)
                    {
                        sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value)) - 1500d;
                        dblBankSaving80TTA = dblBankSaving80TTA + Conversion.Val(dtPreOth.Rows[a]["BankSavingInt80TTA"].ToString());
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 1].Text = Conversions.ToString(1500);
                        cnt += 1;
                    }
                    else
                    {
                        sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value = 0;
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails_Sheet1.Cells[cnt, 1].Text = Conversions.ToString(Conversion.Val(dtPreOth.Rows[a]["Income"].ToString()));
                        cnt += 1;
                    }
                }

                // intRowCnt keeps counting so spouse rows are appended below the minors.
                intRowCnt = (short)(intRowCnt + 1);
            }

            // Spouse rows are shown at full amount, with no exemption and no old-regime check.
            TPITRMod1.strsql = "select * from SpouseDtls where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtPreOth = new DataTable();
            dtPreOth = Connect.GetTable(TPITRMod1.strsql);
            for (short a = (short)0, loopTo18 = (short)(dtPreOth.Rows.Count - 1); a <= loopTo18; a++)
            {
                if (intRowCnt >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[intRowCnt, 0].Text = dtPreOth.Rows[a]["SpouseName"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 1].Text = dtPreOth.Rows[a]["SpousePAN"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 2].Text = dtPreOth.Rows[a]["SpouseAadhar"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 3].Text = dtPreOth.Rows[a]["SpouseRelation"].ToString();
                sprMinorIncome_Sheet1.Cells[intRowCnt, 4].Value = Conversion.Val(dtPreOth.Rows[a]["SpouseAmt"].ToString());
                sprMinorIncome_Sheet1.Cells[intRowCnt, 5].Value = "OS";
                intRowCnt = (short)(intRowCnt + 1);
            }

            // Only when tax details exist is the minors' savings interest added to the savings box
            // and the clubbed income reconciled.
            if (dtTaxDetails.Rows.Count > 0)
            {
                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + dblBankSaving80TTA);
                // The remainder is ClubbingIncome minus minor savings interest minus minor
                // dividends. With 10000, 2000 and 3000 the remainder is 5000, shown as "Minor
                // Income".
                if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblBankSaving80TTA - dblDividendOthThan22e != 0d)
                {
                    intRowCnt = (short)sprOSOther_Sheet1.NonEmptyRowCount;
                    if (intRowCnt >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    // The "Minor Income" label is written whenever the remainder is non-zero, even
                    // when no amount follows.
                    sprOSOther_Sheet1.Cells[intRowCnt, 0].Text = "Minor Income";
                    if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblBankSaving80TTA - dblDividendOthThan22e > 0d)
                    {
                        sprOSOther_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblBankSaving80TTA - dblDividendOthThan22e);
                    }
                    else if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblBankSaving80TTA - dblDividendOthThan22e < 0d & dblDividendOthThan22e > 0d)
                    {
                        // The expression works out to ClubbingIncome minus savings interest. With
                        // 4000, 2000 and 3000 the minor dividends become 2000 and the row keeps
                        // only its label.
                        dblDividendOthThan22e = dblDividendOthThan22e + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblBankSaving80TTA - dblDividendOthThan22e;
                    }
                    else
                    {
                        sprOSOther_Sheet1.Cells[intRowCnt, 1].Text = Conversions.ToString(0);
                    }
                }
            }

            // Own dividends and the reconciled minor dividends are shown together as dividends
            // other than 2(22)(e).
            txtDividendOthThan22e.Text = Conversions.ToString(dblDividendIncome + dblDividendOthThan22e);
            // These four rows continue after the dividend rows using the shared counter i.
            if (dblRoyaltyIncUS9_1VIA != 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5A1bA";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblRoyaltyIncUS9_1VIA;
                i = (short)(i + 1);
            }

            if (dblInvestmentIncome115E > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblInvestmentIncome115E;
                i = (short)(i + 1);
            }

            if (dblIncCarbonCreditTrans115BBG > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblIncCarbonCreditTrans115BBG;
                i = (short)(i + 1);
            }

            if (dblIncPatent115BBF > 0d)
            {
                if (i >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[i, 0].Value = "5BBF";
                sprOSSI_Sheet1.Cells[i, 1].Value = dblIncPatent115BBF;
                i = (short)(i + 1);
            }

            // The section 57 total is written only now, after the common-expenses table has added
            // its share.
            txtExpensesSec57.Text = Conversions.ToString(dblExpensesSec57);
            // The other-income and special-rate handlers run only after every row of both sheets
            // has been written.
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);
            // Setting of 57(i)
            if (Conversion.Val(txtDividendOthThan22e.Text) > 0d)
            {
                // Dividend dates are bucketed only when the combined dividend total is positive.
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
                dtPreOth = new DataTable();
                dtPreOth = Connect.GetTable(TPITRMod1.strsql);
                for (short a = (short)0, loopTo19 = (short)(dtPreOth.Rows.Count - 1); a <= loopTo19; a++)
                {
                    // Dates are normalised through a dd/MM/yyyy string. A row whose date does not
                    // parse keeps the previous dtOSDate.
                    if (Information.IsDate(dtPreOth.Rows[a]["DividentDate"].ToString()))
                    {
                        dtOSDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtPreOth.Rows[a]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }

                    // The first four characters of strFY give the start year, for example 2023.
                    // Dates before 16/06, 16/09 and 16/12 of that year go to columns 1 to 3,
                    // before 16/03 of the next year to column 4, and up to 31/03 to column 5.
                    if (DateTime.Compare(dtOSDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(dtPreOth.Rows[a]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtOSDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(dtPreOth.Rows[a]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtOSDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(dtPreOth.Rows[a]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtOSDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(dtPreOth.Rows[a]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(dtOSDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(dtPreOth.Rows[a]["DividentInc"].ToString()));
                    }
                }

                // Minor dividends are added to the own dividend total before it is spread over
                // accrual row 1.
                dblDividendIncome = dblDividendIncome + dblDividendOthThan22e;
                // From column 5 back to column 1, a positive cell smaller than the remaining total
                // is kept and subtracted. Otherwise it is capped at the remainder, which becomes
                // 0. With 10000 left and cells of 3000 then 8000, the second cell becomes 7000 and
                // earlier columns become 0.
                for (I = (short)5; I >= 1; I += -1)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, I].Value)) > 0d & dblDividendIncome > 0d)
                    {
                        if (dblDividendIncome > Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, I].Value)))
                        {
                            dblDividendIncome = dblDividendIncome - Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, I].Value));
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[1, I].Value = dblDividendIncome;
                            dblDividendIncome = 0d;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[1, I].Value = 0;
                    }
                }
            }

            dtPreOth.Dispose();
            // The remaining schedules load after salary, property and other-source fields have
            // been filled, in this fixed order.
            FillScheduleCG();
            CalculateTotalCG();
            FillDeductionDetails();
            FillExemptIncome();
            FillScheduleCYLA_BFLA_CFL();
            FillScheduleSI();
            // Donations are only loaded under the old regime.
            if (blnNewTaxRegime == false)
                FillDonations();
            FillDeduction80GGC_80DD_80U();
            FillScheduleTDS();
            FillTaxDetails();
            FillOtherSchedule();
            FillITRU();
            TPITRMod1.strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // The foreign-asset answer is the FAApplicable value from Assessee_OtherDetails, shown
            // as text.
            cboYNOutsideIndia.Text = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
        }
    }
}

/*
 * Loads one assessee's saved data for the year in TPITRMod1.strAY into the return form. This
 * covers personal details, bank accounts, salary, house property, co-owners, tenants,
 * directorships, unlisted shares and income from other sources. FillFromDataBase_Bank_Sal_HP_OS
 * reads dtAssesseeInfo, TPITRMod1.dtOption and a series of tables fetched through Connect.GetTable
 * by TPITRMod1.intAssesseeNo, and writes the values into text boxes, combo boxes and FarPoint
 * spread sheets. After bulk writes it calls the sheets' change handlers and HPCalculation directly
 * so values derived from the cells are worked out again, and it ends by calling the other Fill
 * methods for capital gains, deductions, exempt income, loss set-off, TDS, tax and the remaining
 * schedules. blnNewTaxRegime is read here, never set, and steers several caps and which deduction
 * schedules get filled.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Runs from top to bottom with no early exit, and each section queries its own table.
        /// Several counters (_ForeignBank, _Listbank, _Allow17, _Item1, row1, rowCount) carry over
        /// between sections, so later loops append after rows written earlier instead of
        /// overwriting them. The order of sections matters because later ones read controls and
        /// cells filled before them, such as cboStatus, txtDividendOthThan22e, txtDividend22f and
        /// the accrual cells of sprOSAccruDtls.
        /// </summary>
        private void FillFromDataBase_Bank_Sal_HP_OS()
        {
            // The two regime combos always get opposite answers: the new regime gives Yes and No,
            // the old one gives No and Yes.
            if (blnNewTaxRegime == true)
            {
                cboNewTaxRegime.Text = "Yes";
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboNewTaxRegime.Text = "No";
                cboOutNewTax.Text = "Yes";
            }

            // Personal, address and verification fields come from the first row only. With no row
            // these controls keep whatever they held, and only the option, bank and income
            // sections below run.
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                txtFirstName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FirstName"].ToString());
                txtMiddleName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["MiddleName"].ToString());
                txtLastName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["LastName"].ToString());
                cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                // Called after DOB and residential status are in their controls, because it takes
                // their text, together with the year, as inputs.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
                // For a non-HUF assessee the slab is set here only under the new regime. Under the
                // old regime this method leaves it as it stands.
                if (blnNewTaxRegime == true)
                {
                  TPITRMod1.dblExemptionSlab = 300000d;
                }
                // A HUF takes its verification details from the authorised-person columns. The
                // slab is set to 250000, or 300000 under the new regime, which replaces any value
                // set just above.
                if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
                {
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                    txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                    txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    // A blank stored capacity becomes "K-Karta". The next check rewrites a stored
                    // plain "Karta" into that same coded form, so both spellings end up identical
                    // in the combo.
                    cboCapacity.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, (object)"K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString())));
                    if (Operators.CompareString(cboCapacity.Text, "Karta", false) == 0)
                    {
                        cboCapacity.Text = "K-Karta";
                    }
                    TPITRMod1.dblExemptionSlab = 250000d;
                    if (blnNewTaxRegime == true)
                    {
                        TPITRMod1.dblExemptionSlab = 300000d;
                    }
                }
                else
                {
                    // For every other status, RepFlag equal to exactly "True" (a case-sensitive
                    // text compare) takes the authorised person's PAN, name and father's name for
                    // verification. Any other value, including empty, uses the assessee's own
                    // name, father's name and PAN.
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
                    // A blank stored capacity becomes "S-Self". The form date is set to today,
                    // formatted dd/MM/yyyy, only in this non-HUF branch; a HUF keeps whatever date
                    // the mask already held.
                    cboCapacity.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, (object)"S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString())));
                    mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                }
                // An empty or "False" ResAddressFlag picks the PA-prefixed address columns, and
                // any other text picks the RA-prefixed ones. Both sets fill the same nine
                // controls, so only one address is ever shown.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "", false) == 0 | Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "False", false) == 0)
                {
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
                // A country name that is blank or only spaces after trimming falls back to
                // "India"; otherwise the untrimmed stored text is used.
                if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                {
                    cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                }
                else
                {
                    cboCountry.Text = "India";
                }
                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                // E-mail, Aadhaar, enrolment ID and ZIP pass through TrimSpaces, while the names
                // above use Strings.Trim and the address fields are copied as stored.
                txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                txtEmail2.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());
                txtAadharId.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString());
                txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());
                // The e-filing password is kept in a member of the form rather than shown in any
                // control.
                strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
                // Representative details are filled only when RepFlag is exactly "True". Otherwise
                // cboRep and the representative fields are left untouched, not cleared.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                {
                    cboRep.Text = "Yes";
                    txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                    txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
                    mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                    cboRepCapacity.Text = dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
                }
                // Only the exact text "Yes" sets the FPI flag; anything else, including blank,
                // shows "No".
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString(), "Yes", false) == 0)
                {
                    cboFiiFpiFlag.Text = "Yes";
                }
                else
                {
                    cboFiiFpiFlag.Text = "No";
                }
                txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
                // The due-date combo is reset to its first entry on every load while an assessee
                // row exists.
                cboITRDueDate.SelectedIndex = 0;
            }
            // Reads key/value settings from dtOption by KeyName. Each key is optional, and a
            // missing key leaves its text box unchanged. A non-blank ERI name ticks chkERI, but a
            // blank one never clears a tick that is already there.
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                    txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                {
                    txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                    if (Operators.CompareString(txtIntemediaryName.Text.Trim(), "", false) != 0)
                        chkERI.Checked = true;
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                    txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
            }
            // Bank rows are split between two sheets by SWIFT code length: more than two
            // characters marks a foreign account, and anything shorter, including empty, goes to
            // the domestic list. _ForeignBank and _Listbank count the rows written on each sheet,
            // and the SchBBank loop below reuses them so its rows append after these.
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            System.Data.DataTable _TableBankInfo = Connect.GetTable(TPITRMod1.strsql);

            Int16 _ForeignBank = 0;
            Int16 _Listbank = 0;
            for (Int16 index = 0; index <= (short)_TableBankInfo.Rows.Count - 1; index = Convert.ToInt16(unchecked(index + 1)))
            {
                if (Strings.Len(_TableBankInfo.Rows[index]["SWIFTCode"].ToString()) > 2)
                {
                    // A sheet grows whenever the next row to write is at or past its last row,
                    // which keeps one blank row below the data. For example, with RowCount 3,
                    // writing row 2 raises it to 4. The same check recurs for most sheets in this
                    // method.
                    if (_ForeignBank >= sprBankForeign_Sheet1.RowCount - 1)
                        sprBankForeign_Sheet1.RowCount += 1;
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 0].Text = Strings.Trim(_TableBankInfo.Rows[index]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 1].Text = _TableBankInfo.Rows[index]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 2].Text = _TableBankInfo.Rows[index]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 3].Text = _TableBankInfo.Rows[index]["CountryName"].ToString();
                    _ForeignBank = Convert.ToInt16(_ForeignBank + 1);
                }
                else
                {
                    if (_Listbank >= sprSchBA_Sheet1.RowCount - 1)
                        sprSchBA_Sheet1.RowCount += 1;
                    sprSchBA_Sheet1.Cells[_Listbank, 0].Text = Strings.Trim(_TableBankInfo.Rows[index]["IFSCCode"].ToString());
                    sprSchBA_Sheet1.Cells[_Listbank, 1].Text = _TableBankInfo.Rows[index]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[_Listbank, 2].Text = _TableBankInfo.Rows[index]["AccountNumber"].ToString();
                    // Column 3 is the refund account flag. When the Bank table holds exactly one
                    // row, foreign or not, it is always "Yes"; otherwise it is "Yes" only when ECS
                    // is "Y".
                    if (_TableBankInfo.Rows.Count == 1)
                    {
                        sprSchBA_Sheet1.Cells[_Listbank, 3].Text = "Yes";
                    }
                    else if (Operators.CompareString(_TableBankInfo.Rows[index]["ECS"].ToString(), "Y", false) == 0)
                    {
                        sprSchBA_Sheet1.Cells[_Listbank, 3].Text = "Yes";
                    }
                    else
                    {
                        sprSchBA_Sheet1.Cells[_Listbank, 3].Text = "No";
                    }
                    sprSchBA_Sheet1.Cells[_Listbank, 4].Text = _TableBankInfo.Rows[index]["AccountType"].ToString();
                    _Listbank = Convert.ToInt16(_Listbank + 1);
                }
            }
            // Second bank source. Unlike the loop above, both sheets are grown before deciding
            // which one gets the row. Domestic rows here read the IFSC column, put BalanceAmount
            // in column 4 and always mark column 3 "No".
            TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
            _TableBankInfo.Clear();
            _TableBankInfo = new DataTable();
            _TableBankInfo = Connect.GetTable(TPITRMod1.strsql);
            Int16 num4 = Convert.ToInt16(_TableBankInfo.Rows.Count - 1);
            Int16 index1 = 0;
            while (index1 <= num4)
            {
                if (_Listbank >= sprSchBA_Sheet1.RowCount - 1)
                    sprSchBA_Sheet1.RowCount += 1;
                if (_ForeignBank >= sprBankForeign_Sheet1.RowCount - 1)
                    sprBankForeign_Sheet1.RowCount += 1;
                // Here the SWIFT code is trimmed before its length is tested, while the Bank loop
                // above tests the untrimmed text.
                if (Strings.Len(Strings.Trim(_TableBankInfo.Rows[index1]["SWIFTCode"].ToString())) > 2)
                {
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 0].Text = Strings.Trim(_TableBankInfo.Rows[index1]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 1].Text = _TableBankInfo.Rows[index1]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 2].Text = _TableBankInfo.Rows[index1]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[_ForeignBank, 3].Text = _TableBankInfo.Rows[index1]["CountryName"].ToString();
                    _ForeignBank = Convert.ToInt16(_ForeignBank + 1);
                }
                else
                {
                    sprSchBA_Sheet1.Cells[_Listbank, 0].Text = _TableBankInfo.Rows[index1]["IFSC"].ToString();
                    sprSchBA_Sheet1.Cells[_Listbank, 1].Text = _TableBankInfo.Rows[index1]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[_Listbank, 2].Text = _TableBankInfo.Rows[index1]["AccountNumber"].ToString();
                    sprSchBA_Sheet1.Cells[_Listbank, 4].Text = _TableBankInfo.Rows[index1]["BalanceAmount"].ToString();
                    sprSchBA_Sheet1.Cells[_Listbank, 3].Text = "No";
                    _Listbank = Convert.ToInt16(_Listbank + 1);
                }

                checked { ++index1; }
            }
            // cboBankFlag is only ever set to "Yes", and only when at least one domestic row was
            // written from either table. Foreign accounts alone do not set it, and nothing here
            // sets "No".
            if (_Listbank > 0)
            {
                cboBankFlag.Text = "Yes";
            }
            // Sub-residential status is loaded for every status except HUF. Only the two listed
            // SubResStatus texts select index 1, and any other value, including empty, selects
            // index 0. The non-resident jurisdiction, TIN and period fields come from the same
            // row.
            if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
            {
                TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                _TableBankInfo = new DataTable();
                _TableBankInfo = Connect.GetTable(TPITRMod1.strsql);
                if (_TableBankInfo.Rows.Count > 0)
                {
                    string str1 = _TableBankInfo.Rows[0]["SubResStatus"].ToString();
                    if (Operators.CompareString(str1, "section 6(1)(c)", false) == 0 | Operators.CompareString(str1, "729 Days section 6(6)(a)", false) == 0)
                    {
                        cboSubResident.SelectedIndex = 1;
                    }
                    else
                    {
                        cboSubResident.SelectedIndex = 0;
                    }
                    cboNonResJuri.Text = _TableBankInfo.Rows[0]["Non_Res_Juri"].ToString();
                    txtNonResTIN.Text = _TableBankInfo.Rows[0]["Non_Res_TIN"].ToString();
                    txtNonResPeriod.Text = _TableBankInfo.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
                    txtNonResTIN2.Text = _TableBankInfo.Rows[0]["Non_Res_POI_TIN"].ToString();
                }
            }
            _TableBankInfo.Dispose();
            // The same table is queried again, this time for every status, to fill the
            // seventh-proviso questions and their amounts. When no row exists only cboSevenProvo
            // is defaulted to "No", and the amount fields are left untouched.
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            _TableBankInfo = new DataTable();
            _TableBankInfo = Connect.GetTable(TPITRMod1.strsql);
            if (_TableBankInfo.Rows.Count > 0)
            {
                cboSevenProvo.Text = _TableBankInfo.Rows[0]["SevenProvo139YN"].ToString();
                cboDiposited1Crore.Text = _TableBankInfo.Rows[0]["Deposited1CroreYN"].ToString();
                txtDiposited1Crore.Text = _TableBankInfo.Rows[0]["Deposited1CroreAmt"].ToString();
                cboTravelExpenses.Text = _TableBankInfo.Rows[0]["TravelExpensesYN"].ToString();
                txtTravelExpenses.Text = _TableBankInfo.Rows[0]["TravelExpensesAmt"].ToString();
                cboElectric.Text = _TableBankInfo.Rows[0]["ElectricYN"].ToString();
                txtElectric.Text = _TableBankInfo.Rows[0]["ElectricAmt"].ToString();
            }
            else
            {
                cboSevenProvo.Text = "No";
            }
            _TableBankInfo.Dispose();
            // Row counters for the 17(1), 17(2) and 17(3) detail sheets. They run across all
            // employers, so each employer's lines follow the previous employer's on the same
            // sheet.
            Int16 _Allow17 = 0;
            Int16 _Allow172 = 0;
            Int16 _Allow173 = 0;
            // Two salary sources. If SalaryForm16 has rows for the year, the Form 16 path is used
            // and SalMain and SalBasicAllowances are never read. Otherwise the else branch builds
            // the same sheets from those two tables.
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            System.Data.DataTable _TableSal = Connect.GetTable(TPITRMod1.strsql);
            if (_TableSal.Rows.Count > 0)
            {
                // Allowance detail rows for all employers are fetched once, then filtered in
                // memory per employer and per SalType.
                TPITRMod1.strsql = "Select * from Sal_17desc where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                System.Data.DataTable _TableSal17 = Connect.GetTable(TPITRMod1.strsql);
                int _EmployerLast = _TableSal.Rows.Count - 1;
                for (int _EmployerCount = 0; _EmployerCount <= _EmployerLast; ++_EmployerCount)
                {
                    // Employer rows map one to one onto sheet rows, in the order the query returns
                    // them.
                    if (_EmployerCount >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    sprSalary_Sheet1.Cells[_EmployerCount, 0].Text = _TableSal.Rows[_EmployerCount]["EmployerName"].ToString();
                    // EmployerId is quoted as text in this query, while the SalMain path below
                    // passes it unquoted.
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId='" + _TableSal.Rows[_EmployerCount]["EmployerId"].ToString() + "'";
                    System.Data.DataTable _EmpTable = Connect.GetTable(TPITRMod1.strsql);
                    if (_EmpTable.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[_EmployerCount, 1].Text = _EmpTable.Rows[0]["TAN"].ToString();
                        sprSalary_Sheet1.Cells[_EmployerCount, 14].Text = _EmpTable.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[_EmployerCount, 15].Text = _EmpTable.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[_EmployerCount, 16].Text = _EmpTable.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[_EmployerCount, 17].Text = _EmpTable.Rows[0]["PIN"].ToString();
                    }
                    // The employment category in column 13 is defaulted from the assessee's EmpCat
                    // only when the cell is empty, with "GOVT." shown as "Government". The stored
                    // EmplomentType written further down then replaces it for this row either way.
                    if (Operators.CompareString(sprSalary_Sheet1.Cells[_EmployerCount, 13].Text, "", false) == 0)
                    {
                        if (Operators.CompareString(dtAssesseeInfo.Rows[0]["EmpCat"].ToString(), "GOVT.", false) == 0)
                        {
                            sprSalary_Sheet1.Cells[_EmployerCount, 13].Text = "Government";
                        }
                        else
                        {
                            sprSalary_Sheet1.Cells[_EmployerCount, 13].Text = dtAssesseeInfo.Rows[0]["EmpCat"].ToString();
                        }
                    }
                    // Detail rows are linked to employers by position: the first SalaryForm16 row
                    // is EmployerId 1, the second is 2, and so on. Column 0 carries the same
                    // number so each line can be traced back to its employer.
                    var _SalaryRows17_1 = _TableSal17.Select("SalType='17(1)' and  EmployerId=" + (_EmployerCount + 1).ToString()).ToList();
                    for (int _Item = 0; _Item < _SalaryRows17_1.Count(); _Item = checked(_Item + 1))
                    {
                        System.Data.DataRow _SalaryRow = _SalaryRows17_1[_Item];
                        if (_Allow17 >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[_Allow17, 0].Text = Conversions.ToString(_EmployerCount + 1);
                        sprsal171_Sheet1.Cells[_Allow17, 1].Text = _SalaryRow["AllowDesc"].ToString();
                        // If column 1 reads back as empty text after the description is written,
                        // or already holds "OTH", the line is recorded as "OTH" and the stored
                        // description moves to column 3.
                        if (Operators.ConditionalCompareObjectEqual(Operators.OrObject(Operators.CompareString(sprsal171_Sheet1.Cells[_Allow17, 1].Text, "", false) == 0, Operators.CompareObjectEqual(sprsal171_Sheet1.Cells[_Allow17, 1].Value, "OTH", false)), true, false))
                        {
                            sprsal171_Sheet1.Cells[_Allow17, 1].Value = "OTH";
                            sprsal171_Sheet1.Cells[_Allow17, 3].Text = _SalaryRow["AllowDesc"].ToString();
                        }
                        sprsal171_Sheet1.Cells[_Allow17, 2].Text = _SalaryRow["AllowAmount"].ToString();
                        _Allow17 = Convert.ToInt16(_Allow17 + 1);
                    }
                    // The summary columns 2, 4 and 6 take each employer's totals through Val, so
                    // an empty or non-numeric value shows as 0.
                    sprSalary_Sheet1.Cells[_EmployerCount, 2].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["SalaryProvision"].ToString()));
                    var _SalaryRows17_2 = _TableSal17.Select("SalType='17(2)' and  EmployerId=" + (_EmployerCount + 1).ToString()).ToList();
                    for (int _Item = 0; _Item < _SalaryRows17_2.Count(); _Item = checked(_Item + 1))
                    {
                        System.Data.DataRow _SalaryRow = _SalaryRows17_2[_Item];
                        if (_Allow172 >= sprSal172_Sheet1.RowCount - 1)
                            sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[_Allow172, 0].Text = Conversions.ToString(_EmployerCount + 1);
                        sprSal172_Sheet1.Cells[_Allow172, 1].Text = _SalaryRow["AllowDesc"].ToString();
                        // For 17(2) the "OTH" fallback needs both an empty cell and a non-empty
                        // stored description, so a blank description leaves column 1 empty with no
                        // text in column 3.
                        if (Operators.CompareString(sprSal172_Sheet1.Cells[_Allow172, 1].Text, "", false) == 0 & Operators.CompareString(_SalaryRow["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal172_Sheet1.Cells[_Allow172, 1].Value = "OTH";
                            sprSal172_Sheet1.Cells[_Allow172, 3].Text = _SalaryRow["AllowDesc"].ToString();
                        }
                        sprSal172_Sheet1.Cells[_Allow172, 2].Text = _SalaryRow["AllowAmount"].ToString();
                        _Allow172 = Convert.ToInt16(_Allow172 + 1);
                    }
                    sprSalary_Sheet1.Cells[_EmployerCount, 4].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["ValuePerk"].ToString()));
                    var _SalaryRows17_3 = _TableSal17.Select("SalType='17(3)' and  EmployerId=" + (_EmployerCount + 1).ToString()).ToList();
                    for (int _Item = 0; _Item < _SalaryRows17_3.Count(); _Item = checked(_Item + 1))
                    {
                        System.Data.DataRow _SalaryRow = _SalaryRows17_3[_Item];
                        if (_Allow173 >= sprSal173_Sheet1.RowCount - 1)
                            sprSal173_Sheet1.RowCount += 1;
                        sprSal173_Sheet1.Cells[_Allow173, 0].Text = Conversions.ToString(_EmployerCount + 1);
                        sprSal173_Sheet1.Cells[_Allow173, 1].Text = _SalaryRow["AllowDesc"].ToString();
                        // Same fallback rule as for 17(2).
                        if (Operators.CompareString(sprSal173_Sheet1.Cells[_Allow173, 1].Text, "", false) == 0 & Operators.CompareString(_SalaryRow["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal173_Sheet1.Cells[_Allow173, 1].Value = "OTH";
                            sprSal173_Sheet1.Cells[_Allow173, 3].Text = _SalaryRow["AllowDesc"].ToString();
                        }
                        sprSal173_Sheet1.Cells[_Allow173, 2].Text = _SalaryRow["AllowAmount"].ToString();
                        _Allow173 = Convert.ToInt16(_Allow173 + 1);
                    }
                    sprSalary_Sheet1.Cells[_EmployerCount, 6].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["ProfitLieo"].ToString()));
                    sprSalary_Sheet1.Cells[_EmployerCount, 8].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["IncomeNotified89A"].ToString()));
                    sprSalary_Sheet1.Cells[_EmployerCount, 10].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["IncomeNotifiedOther89A"].ToString()));
                    sprSalary_Sheet1.Cells[_EmployerCount, 11].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["Relief89AClaimed"].ToString()));
                    // Country-wise 89A detail is collected only when this employer's
                    // notified-country amount is positive. Each new dtSal_89A row takes its
                    // description from the Tag of the first row's column 8, the 1-based employer
                    // number, a value mapped from AllowDesc through Get89ACountry, and the amount.
                    // Rows are added to the table, never replaced.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[_EmployerCount, 8].Value)) > 0.0)
                    {
                        var _SalaryRows89A = _TableSal17.Select("SalType='89A' and  EmployerId=" + (_EmployerCount + 1).ToString()).ToList();
                        for (int _Item = 0; _Item < _SalaryRows89A.Count(); _Item = checked(_Item + 1))
                        {
                            System.Data.DataRow _SalaryRow = _SalaryRows89A[_Item];
                            System.Data.DataRow _Datarow = dtSal_89A.NewRow();
                            _Datarow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            _Datarow["AY"] = TPITRMod1.strAY;
                            _Datarow["Description"] = sprSalary_Sheet1.Cells[0, 8].Tag;
                            _Datarow["Col1"] = checked(_EmployerCount + 1);
                            _Datarow["Col2"] = clsITRItems.Get89ACountry(_SalaryRow["AllowDesc"].ToString());
                            _Datarow["Col3"] = _SalaryRow["AllowAmount"].ToString();
                            dtSal_89A.Rows.Add(_Datarow);
                        }
                    }
                    sprSalary_Sheet1.Cells[_EmployerCount, 13].Text = _TableSal.Rows[_EmployerCount]["EmplomentType"].ToString();
                    // The standard deduction comes from the first employer's Relief89 only; later
                    // employers do not add to it.
                    if (_EmployerCount == 0)
                    {
                        txtSal16ia.Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_EmployerCount]["Relief89"].ToString()));
                    }
                    // A cap is applied after each employer. Under the new regime a value above
                    // 75001 becomes 75000, and otherwise a value above 50001 becomes 50000. For
                    // example, 80000 becomes 75000 under the new regime and 50000 under the old.
                    if (blnNewTaxRegime == true)
                    {
                        if (Conversion.Val(txtSal16ia.Text) > 75001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else
                    {
                        if (Conversion.Val(txtSal16ia.Text) > 50001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(50000);
                        }
                    }
                    // Professional tax and entertainment allowance are running totals across
                    // employers, added to whatever the text boxes already held.
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(_TableSal.Rows[_EmployerCount]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(_TableSal.Rows[_EmployerCount]["EntertainmentAllow"].ToString()));
                }
                // Exempt allowances under section 10 go into the other-allowance sheet. _Allow17
                // is reset here and reused as that sheet's row counter.
                TPITRMod1.strsql = "Select * FROM SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                _TableSal.Clear();
                _TableSal = Connect.GetTable(TPITRMod1.strsql);
                _Allow17 = 0;
                short num5 = Convert.ToInt16(_TableSal.Rows.Count - 1);
                Int16 _AllowCount = 0;
                while (_AllowCount <= num5)
                {
                    if (_Allow17 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                        sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                    // Descriptions starting with "Sec" go straight into column 0 and clear column
                    // 2. The exact 89A relief description is summed into txtIncreliefus89A and
                    // takes no row. Everything else becomes an "OTH" row with the description in
                    // column 2.
                    if (_TableSal.Rows[_AllowCount]["AllowDesc"].ToString().StartsWith("Sec"))
                    {
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 0].Text = _TableSal.Rows[_AllowCount]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 2].Text = "";
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 1].Value = Conversion.Val(_TableSal.Rows[_AllowCount]["AllowAmount"].ToString());
                        _Allow17 = Convert.ToInt16(_Allow17 + 1);
                    }
                    else if (Operators.CompareString(_TableSal.Rows[_AllowCount]["AllowDesc"].ToString(), "Income claimed for relief from taxation u/s 89A", false) == 0)
                    {
                        txtIncreliefus89A.Text = Conversions.ToString(Conversion.Val(txtIncreliefus89A.Text) + Conversion.Val(_TableSal.Rows[_AllowCount]["AllowAmount"].ToString()));
                    }
                    else
                    {
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 0].Value = "OTH";
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 2].Text = _TableSal.Rows[_AllowCount]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 1].Value = Conversion.Val(_TableSal.Rows[_AllowCount]["AllowAmount"].ToString());
                        _Allow17 = Convert.ToInt16(_Allow17 + 1);
                    }
                    checked { ++_AllowCount; }
                }
                // Called once, after all allowance rows are written, so the handler sees the
                // complete list.
                sprOtherAllowanceDetails_Change((object)null, null);
            }
            else
            {
                // Fallback when there is no Form 16 data. SalMain gives one row per employer,
                // ordered by EmoloyerNo. SalBasicAllowances gives the item lines, which are
                // matched to an employer where their EmployerId equals EmoloyerNo.
                TPITRMod1.strsql = "Select * from SalBasicAllowances where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by EmployerId";
                System.Data.DataTable _TableAllow = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by EmoloyerNo";
                _TableSal = new DataTable();
                _TableSal = Connect.GetTable(TPITRMod1.strsql);
                Int16 _Count3 = 0;
                Int16 num9 = Convert.ToInt16(_TableSal.Rows.Count - 1);
                Int16 _SalCount = 0;
                while (_SalCount <= num9)
                {
                    // comExemptTotal restarts at zero for each employer, because it is compared
                    // only against that employer's AllowanceExempt.
                    double comExemptTotal = 0.0;
                    if (_SalCount >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    // Unlike the Form 16 path, StandardDed is summed over employers, and the same
                    // cap is applied after each addition. For example, 50000 plus 50000 under the
                    // old regime gives 100000, which is cut back to 50000.
                    txtSal16ia.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(_TableSal.Rows[_SalCount]["StandardDed"].ToString()));
                    if (blnNewTaxRegime == true)
                    {
                        if (Conversion.Val(txtSal16ia.Text) > 75001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else
                    {
                        if (Conversion.Val(txtSal16ia.Text) > 50001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(50000);
                        }
                    }
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(_TableSal.Rows[_SalCount]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(_TableSal.Rows[_SalCount]["EntAllowances"].ToString()));
                    sprSalary_Sheet1.Cells[_SalCount, 13].Text = _TableSal.Rows[_SalCount]["EmpType"].ToString();
                    // Employer name, TAN and address come from EmployerDetails here. With no
                    // match, those cells keep what they held.
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId =" + _TableSal.Rows[_SalCount]["EmployerId"].ToString();
                    System.Data.DataTable _EmpTable = Connect.GetTable(TPITRMod1.strsql);
                    if (_EmpTable.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[_SalCount, 0].Text = _EmpTable.Rows[0]["EmpName"].ToString();
                        sprSalary_Sheet1.Cells[_SalCount, 1].Text = _EmpTable.Rows[0]["TAN"].ToString();
                        sprSalary_Sheet1.Cells[_SalCount, 14].Text = _EmpTable.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[_SalCount, 15].Text = _EmpTable.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[_SalCount, 16].Text = _EmpTable.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[_SalCount, 17].Text = _EmpTable.Rows[0]["PIN"].ToString();
                    }
                    _EmpTable.Dispose();
                    // A new helper is created for each employer. SalatyItem maps the stored salary
                    // description to the item shown in column 1.
                    clsList2019 clsList2019 = new clsList2019();
                    var _datarows = _TableAllow.Select("EmployerId=" + _TableSal.Rows[_SalCount]["EmoloyerNo"].ToString());
                    double _Total = 0.0;
                    foreach (System.Data.DataRow dataRow in _datarows)
                    {
                        if (_Count3 >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[_Count3, 0].Text = dataRow["EmployerId"].ToString();
                        sprsal171_Sheet1.Cells[_Count3, 1].Text = clsList2019.SalatyItem(dataRow["SalDetails"].ToString());
                        sprsal171_Sheet1.Cells[_Count3, 2].Text = dataRow["SalTotal"].ToString();
                        // When the mapped item is "Others" or "Other Allowance", the original
                        // stored description is copied to column 3 so the detail is not lost.
                        if (Operators.CompareString(sprsal171_Sheet1.Cells[_Count3, 1].Text, "Others", false) == 0 | Operators.CompareString(sprsal171_Sheet1.Cells[_Count3, 1].Text, "Other Allowance", false) == 0)
                        {
                            sprsal171_Sheet1.Cells[_Count3, 3].Text = dataRow["SalDetails"].ToString();
                        }
                        _Total += Conversion.Val(dataRow["SalTotal"].ToString());
                        _Count3 = Convert.ToInt16((short)_Count3 + 1);
                        // Any line with a non-zero Exempt amount also adds an "OTH" row to the
                        // exempt-allowance sheet, and comExemptTotal tracks the amount itemised
                        // for this employer.
                        if (Conversion.Val(dataRow["Exempt"].ToString()) != 0d)
                        {
                            if (_Allow17 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                                sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                            sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 0].Value = "OTH";
                            sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 2].Text = dataRow["SalDetails"].ToString();
                            sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 1].Value = Conversion.Val(dataRow["Exempt"].ToString());
                            comExemptTotal += Conversion.Val(dataRow["Exempt"].ToString());
                            _Allow17 = Convert.ToInt16((short)_Allow17 + 1);
                        }
                    }

                    // Balancing line. If the itemised lines do not add up to BasicAndAllo, a row
                    // with the difference and no description is added. For example, BasicAndAllo
                    // 500000 with lines of 300000 and 150000 adds a row of 50000; lines that add
                    // up to more give a negative row.
                    if (_Total != Conversion.Val(_TableSal.Rows[_SalCount]["BasicAndAllo"].ToString()))
                    {
                        if (_Count3 >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[_Count3, 0].Text = _TableSal.Rows[_SalCount]["EmoloyerNo"].ToString();
                        sprsal171_Sheet1.Cells[_Count3, 2].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_SalCount]["BasicAndAllo"].ToString()) - _Total);
                        _Count3 = Convert.ToInt16((short)_Count3 + 1);
                    }
                    // The same balancing applies to exemptions: AllowanceExempt minus the itemised
                    // total becomes an "Other Allowance" row. For example, 20000 stored against
                    // 12000 itemised adds a row of 8000.
                    if (comExemptTotal != Conversion.Val(_TableSal.Rows[_SalCount]["AllowanceExempt"].ToString()))
                    {
                        if (_Allow17 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 0].Value = "OTH";
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 2].Text = "Other Allowance";
                        sprOtherAllowanceDetails_Sheet1.Cells[_Allow17, 1].Value = Conversion.Val(_TableSal.Rows[_SalCount]["AllowanceExempt"].ToString()) - comExemptTotal;
                        _Allow17 = Convert.ToInt16((short)_Allow17 + 1);
                    }
                    // The 17(1) handler runs inside the employer loop, so its results reflect the
                    // rows written so far, before the next employer's lines are added.
                    sprsal171_Change((object)null, null);
                    // A non-zero perquisite is written as one "Others" line in the first row of
                    // the 17(2) sheet, with the employer number in column 0 and "Other Allowance"
                    // in column 3. The sheet gains one row each time this happens.
                    if (Conversion.Val(_TableSal.Rows[_SalCount]["Perquisite"].ToString()) != 0d)
                    {
                        sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[0, 0].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_SalCount]["EmoloyerNo"].ToString()));
                        sprSal172_Sheet1.Cells[0, 1].Text = "Others";
                        sprSal172_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(_TableSal.Rows[_SalCount]["Perquisite"].ToString()));
                        sprSal172_Sheet1.Cells[0, 3].Text = "Other Allowance";
                    }
                    sprsal172_Change((object)null, null);
                    sprOtherAllowanceDetails_Change((object)null, null);
                    checked { ++_SalCount; }
                }
            }
            // The salary summary handler runs once after either path, given a change event for
            // cell (0,0) on a new view over sprSalary.
            sprSalary_Change((object)new object(), new ChangeEventArgs(new SpreadView(this.sprSalary), 0, 0));
            // House property: each property occupies a column starting at column 1, and each field
            // sits in a fixed row. The data columns are cleared first so a reload does not mix
            // with earlier values, while column 0 is kept.
            TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
            sprHouseProperty_Sheet1.ClearRange(0, 1, checked(sprHouseProperty_Sheet1.RowCount - 1), checked(sprHouseProperty_Sheet1.ColumnCount - 1), true);

            System.Data.DataTable _TableHP = Connect.GetTable(TPITRMod1.strsql);
            if (_TableHP.Rows.Count > 0)
            {
                short num11 = Convert.ToInt16(_TableHP.Rows.Count - 1);
                Int16 index = 0;
                while (index <= num11)
                {
                    string str = "";
                    // HPAdvanceNext is called when the target column would be at or past the last
                    // existing column, before anything is written into it.
                    if (checked(index + 1) >= sprHouseProperty_Sheet1.ColumnCount)
                    {
                        HPAdvanceNext();
                    }
                    double num10 = 0.0;
                    sprHouseProperty_Sheet1.Cells[0, checked(index + 1)].Text = _TableHP.Rows[index]["Address"].ToString();
                    sprHouseProperty_Sheet1.Cells[1, checked(index + 1)].Text = _TableHP.Rows[index]["City"].ToString();
                    sprHouseProperty_Sheet1.Cells[2, checked(index + 1)].Text = _TableHP.Rows[index]["State"].ToString();
                    sprHouseProperty_Sheet1.Cells[3, checked(index + 1)].Text = _TableHP.Rows[index]["Pin"].ToString();
                    // A blank country is shown as "INDIA-91", and a blank owner type as "SE".
                    if (Operators.CompareString(_TableHP.Rows[index]["CountryName"].ToString(), "", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[20, checked(index + 1)].Text = "INDIA-91";
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[20, checked(index + 1)].Text = _TableHP.Rows[index]["CountryName"].ToString();
                    }
                    sprHouseProperty_Sheet1.Cells[21, checked(index + 1)].Text = _TableHP.Rows[index]["ZipCode"].ToString();

                    if (Operators.CompareString(_TableHP.Rows[index]["PropertyOwner"].ToString(), "", false) != 0)
                    {
                        sprHouseProperty_Sheet1.Cells[22, checked(index + 1)].Text = _TableHP.Rows[index]["PropertyOwner"].ToString();
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[22, checked(index + 1)].Value = "SE";
                    }

                    // A DBNull co-owned flag becomes false; any other stored value goes into the
                    // cell as it is.
                    object IsPropertyCoOwned = _TableHP.Rows[index]["IsPropertyCoOwned"];
                    sprHouseProperty_Sheet1.Cells[4, index + 1].Value =
                        Information.IsDBNull(IsPropertyCoOwned) ? (object)false : IsPropertyCoOwned;

                    // The share is stored as percentage text. The sign is stripped and the number
                    // is divided by 100, so "50%" gives 0.5. When the co-owned cell equals "False"
                    // or shows no text, the share is forced to 1, meaning sole ownership.
                    string percentageStr = _TableHP.Rows[index]["YourPercentage"].ToString();
                    percentageStr = percentageStr.Replace("%", "").Trim();
                    sprHouseProperty_Sheet1.Cells[5, checked(index + 1)].Value = Conversion.Val(percentageStr) / 100;
                    if (Conversions.ToBoolean(checked(Operators.OrObject(Operators.CompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, index + 1].Value, "False", false), Operators.CompareString(sprHouseProperty_Sheet1.Cells[4, index + 1].Text, "", false) == 0))))
                    {
                        sprHouseProperty_Sheet1.Cells[5, checked(index + 1)].Value = 1;
                    }
                    // Property type: a positive let-out percentage wins and is kept in str for the
                    // scaling below. Otherwise a positive self-occupied percentage gives "Deemed
                    // let out" or "Self-Occupied", depending on DeemedTobeLetout. If neither is
                    // positive, row 6 is not written and str stays empty.
                    if (Conversion.Val(_TableHP.Rows[index]["PercentLetOut"].ToString()) > 0.0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, checked(index + 1)].Text = "Let Out";
                        str = Conversions.ToString(Conversion.Val(_TableHP.Rows[index]["PercentLetOut"].ToString()));
                    }
                    else if (Conversion.Val(_TableHP.Rows[index]["PercentSO"].ToString()) > 0.0)
                    {
                        if (Operators.CompareString(_TableHP.Rows[index]["DeemedTobeLetout"].ToString(), "Deemed to be let out", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, checked(index + 1)].Text = "Deemed let out";
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[6, checked(index + 1)].Text = "Self-Occupied";
                        }
                    }
                    // Row 9 starts as the rent received. When AnnualLatableValue is higher, it is
                    // multiplied by the figure in str (1 when str is empty or zero) and replaces
                    // the rent only if the product is still higher. For example, with rent 100000,
                    // value 120000 and empty str, 120000 × 1 replaces 100000.
                    sprHouseProperty_Sheet1.Cells[9, checked(index + 1)].Value = Conversion.Val(_TableHP.Rows[index]["RentReceived"].ToString());
                    num10 = Conversion.Val(_TableHP.Rows[index]["AnnualLatableValue"].ToString());
                    if (num10 > Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, checked(index + 1)].Value)))
                    {
                        num10 = Conversions.ToDouble(Operators.MultiplyObject(num10, Interaction.IIf(Conversion.Val(str) == 0.0, 1, Conversion.Val(str))));
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, checked(index + 1)].Value)) < num10)
                            sprHouseProperty_Sheet1.Cells[9, checked(index + 1)].Value = num10;
                    }
                    sprHouseProperty_Sheet1.Cells[10, checked(index + 1)].Value = Conversion.Val(_TableHP.Rows[index]["UnRealizedRent"].ToString());
                    // Municipal tax is scaled by the same factor and rounded through a late-bound
                    // call to Math.Round.
                    sprHouseProperty_Sheet1.Cells[11, checked(index + 1)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet((object)null, typeof(Math), "Round", new object[1]
                    {
            Operators.MultiplyObject(Conversion.Val(_TableHP.Rows[index]["MunicipalTax"].ToString()), Interaction.IIf(Conversion.Val(str) == 0.0, 1, Conversion.Val(str)))
                    }, (string[])null, (Type[])null, (bool[])null));
                    sprHouseProperty_Sheet1.Cells[16, checked(index + 1)].Value = Conversion.Val(_TableHP.Rows[index]["TotalDeduction"].ToString());
                    // Under the new regime the deduction in row 16 is zeroed for a self-occupied
                    // property, whatever TotalDeduction held.
                    if (blnNewTaxRegime == true & Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, checked(index + 1)].Text, "Self-Occupied", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[16, checked(index + 1)].Value = 0;
                    }
                    sprHouseProperty_Sheet1.Cells[18, checked(index + 1)].Value = Conversion.Val(_TableHP.Rows[index]["ArrearsRent"].ToString());
                    // HPCalculation receives the column number and runs per property, after all of
                    // that column's inputs are in place.
                    HPCalculation(Convert.ToInt16(checked(index + 1)));
                    checked { ++index; }
                }
                // The sheet handler runs once after all properties, given a change event for row
                // 0, column 1.
                sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(this.sprHouseProperty), 0, 1));
            }
            // Co-owner rows are loaded for properties with HPNo above zero, ordered by property.
            // The sheet is cleared first, and it grows only when the row index reaches RowCount,
            // so no spare blank row is kept.
            TPITRMod1.strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' and HPNo>0 order by HPNO";
            _TableHP.Clear();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1), checked(sprITR2CoOwnerProp_Sheet1.ColumnCount - 1), true);

            Int16 row = 0;
            Int16 num12 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 num13 = 0;
            while (num13 <= num12)
            {
                if (row >= sprITR2CoOwnerProp_Sheet1.RowCount) 
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                sprITR2CoOwnerProp_Sheet1.Cells[row, 0].Text = _TableHP.Rows[num13]["HPNo"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[row, 1].Text = _TableHP.Rows[num13]["NameOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[row, 2].Text = _TableHP.Rows[num13]["PANOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[row, 3].Text = _TableHP.Rows[num13]["AadharOfCowner"].ToString();
                string percentageStr = _TableHP.Rows[num13]["SharePercent"].ToString();
                percentageStr = percentageStr.Replace("%", "").Trim();
                // The percent sign is stripped and the value passed through Val, so "25%" shows as
                // 25 here, not 0.25 as in the property sheet.
                sprITR2CoOwnerProp_Sheet1.Cells[row, 4].Text = Conversions.ToString(Conversion.Val(percentageStr));
                row = Convert.ToInt16(row + 1);
                checked { ++num13; }
            }
            // Tenant rows with neither a name nor a PAN are skipped. num15 counts only the rows
            // actually written, so kept tenants are packed with no gaps, while the sheet's growth
            // follows the source index index3.
            TPITRMod1.strsql = "select * from HPTenantDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' order by HPNO";
            _TableHP.Clear();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            sprTenantDetails_Sheet1.ClearRange(0, 0, checked(sprTenantDetails_Sheet1.RowCount - 1), checked(sprTenantDetails_Sheet1.ColumnCount - 1), true);

            Int16 num15 = 0;
            Int16 num16 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 index3 = 0;
            while (index3 <= num16)
            {
                if (index3 >= sprTenantDetails_Sheet1.RowCount)
                    sprTenantDetails_Sheet1.RowCount += 1;
                if (Operators.CompareString(_TableHP.Rows[index3]["NameOfTenant"].ToString(), "", false) != 0 | Operators.CompareString(_TableHP.Rows[index3]["PANOfTenant"].ToString(), "", false) != 0)
                {
                    sprTenantDetails_Sheet1.Cells[num15, 0].Text = _TableHP.Rows[index3]["HPNo"].ToString();
                    sprTenantDetails_Sheet1.Cells[num15, 1].Text = _TableHP.Rows[index3]["NameOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[num15, 2].Text = _TableHP.Rows[index3]["PANOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[num15, 3].Text = _TableHP.Rows[index3]["AadharOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[num15, 4].Text = _TableHP.Rows[index3]["TANOfTenant"].ToString();
                    num15 = Convert.ToInt16(num15 + 1);
                }
                checked { ++index3; }
            }
            FillHPInterestonBorrowedcapital();
            // Directorships are copied in RowID order, one sheet row per record.
            TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            _TableHP.Clear();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            Int16 num17 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 index4 = 0;
            while (index4 <= num17)
            {
                if (index4 >= sprDirector_Sheet1.RowCount - 1)
                    sprDirector_Sheet1.RowCount += 1;
                sprDirector_Sheet1.Cells[index4, 0].Text = _TableHP.Rows[index4]["DirName"].ToString();
                sprDirector_Sheet1.Cells[index4, 1].Text = _TableHP.Rows[index4]["ComType"].ToString();
                sprDirector_Sheet1.Cells[index4, 2].Text = _TableHP.Rows[index4]["DirPAN"].ToString();
                sprDirector_Sheet1.Cells[index4, 3].Text = _TableHP.Rows[index4]["ShareType"].ToString();
                sprDirector_Sheet1.Cells[index4, 4].Text = _TableHP.Rows[index4]["DirDIN"].ToString();
                checked { ++index4; }
            }
            // The Yes flags for directorships and unlisted shares are set only when their sheets
            // have non-empty rows. Both are set to "No" only when both combos are still blank; if
            // one says "Yes", the other is left as it was.
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                cboDirector.Text = "Yes";
            }
            // Unlisted shares are copied in RowID order. Columns 3 to 13 take the OP_, Acq_, ST_
            // and CB_ fields in that order, each assigned as text through Value.
            TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            _TableHP.Clear();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            short num18 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            short num19 = 0;
            while (num19 <= num18)
            {
                if (num19 >= sprUnlisted_Sheet1.RowCount - 1)
                    sprUnlisted_Sheet1.RowCount += 1;
                sprUnlisted_Sheet1.Cells[num19, 0].Text = _TableHP.Rows[num19]["ComName"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 1].Text = _TableHP.Rows[num19]["ComType"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 2].Text = _TableHP.Rows[num19]["ComPAN"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 3].Value = _TableHP.Rows[num19]["OP_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 4].Value = _TableHP.Rows[num19]["OP_CostAqu"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 5].Value = _TableHP.Rows[num19]["Acq_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 6].Value = _TableHP.Rows[num19]["Acq_Date"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 7].Value = _TableHP.Rows[num19]["Acq_FVPS"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 8].Value = _TableHP.Rows[num19]["Acq_IssuePriceShare"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 9].Value = _TableHP.Rows[num19]["Acq_PurchasePrice"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 10].Value = _TableHP.Rows[num19]["ST_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 11].Value = _TableHP.Rows[num19]["ST_SalesPrice"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 12].Value = _TableHP.Rows[num19]["CB_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[num19, 13].Value = _TableHP.Rows[num19]["CB_Acquisition"].ToString();
                checked { ++num19; }
            }
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                cboUnlisted.Text = "Yes";
            }
            if (Operators.CompareString(cboUnlisted.Text, "", false) == 0 & Operators.CompareString(cboDirector.Text, "", false) == 0)
            {
                cboUnlisted.Text = "No";
                cboDirector.Text = "No";
            }
            // Other-sources accumulators. dblDTAAInc and dblDTAATax are members zeroed here. The
            // 115A1AA, 115AC1B, 115ACA1A and 115AD1I dividend totals are also members, but this
            // method only adds to them and never zeroes them. The locals collect amounts that are
            // written out only after the loop.
            dblDTAAInc = 0.0;
            dblDTAATax = 0.0;
            double _OS_5A_1A = 0.0;
            double _OSExpenses = 0.0;
            double _Income115E = 0.0;
            double _Income115BBF = 0.0;
            double _Income115BBG = 0.0;
            double _Income115A1B = 0.0;
            double _DividendIncome = 0.0;
            double _MinorDividend = 0.0;
            Int16 _OSOtherRow = 0;
            // Each OthIncome row is routed by its upper-cased source text. Rows with MinorNo "0"
            // belong to the assessee and go through the switch. Rows with MinorNo "1" count only
            // when they are dividends. All other rows are ignored.
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,MinorNo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            Int16 _Item1 = 0;
            short num20 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 index5 = 0;
            while (index5 <= num20)
            {
                string str1 = Strings.UCase(_TableHP.Rows[index5]["strOthIncomeSource"].ToString());
                if (Operators.CompareString(_TableHP.Rows[index5]["MinorNo"].ToString(), "0", false) == 0)
                {
                    string str2 = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                    // The generic other-income sheet is grown before the switch, even when the
                    // current row will not use it.
                    if (_OSOtherRow >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    switch (str1)
                    {
                        // Provident fund interest under each of the four proviso headings is
                        // summed into its own text box, with no expenses taken.
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(11)":
                            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(11)":
                            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(12)":
                            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(12)":
                            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        // Both royalty sub-clauses add to one total, written later as a "5A1bA"
                        // row in the special-income sheet.
                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]":
                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]":
                            _Income115A1B += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            break;
                        // Ordinary dividends are summed into _DividendIncome, which later feeds
                        // txtDividendOthThan22e and the quarterly split. Their expenses join the
                        // section 57 total, as they do for the 2(22)(e) and 2(22)(f) dividends
                        // that follow.
                        case "OTHER DIVIDEND":
                        case "DIVIDEND":
                        case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                            _DividendIncome += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "DIVIDEND INCOME U/S 2(22)(E)":
                            txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "DIVIDEND INCOME U/S 2(22)(F)":
                            txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        // The DTAA case reloads every OS_SPI row for the year into sprOS2 each
                        // time an OthIncome row carries this source, and adds income and tax to
                        // dblDTAAInc and dblDTAATax. IncType picks the code in column 1. For some
                        // types it also adds the income to another total: dividends to
                        // _DividendIncome and accrual cell (8,5), and interest, rent, lottery and
                        // pass-through income to their own text boxes.
                        case "INCOME CHARGEABLE TO SPECIAL RATES IN INDIA AS PER DTAA":
                        {
                            TPITRMod1.strsql = "select * from OS_SPI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                            System.Data.DataTable _TableSpl = Connect.GetTable(TPITRMod1.strsql);
                            Int16 index6 = 0;
                            short num21 = Convert.ToInt16(_TableSpl.Rows.Count - 1);
                            while (index6 <= num21)
                            {
                                if (index6 >= sprOS2_Sheet1.RowCount - 1)
                                    sprOS2_Sheet1.RowCount += 1;
                                sprOS2_Sheet1.Cells[index6, 0].Text = Conversions.ToString(Conversion.Val(_TableSpl.Rows[index6]["OSIncome"].ToString()));
                                dblDTAAInc += Conversion.Val(_TableSpl.Rows[index6]["OSIncome"].ToString());
                                dblDTAATax += Conversion.Val(_TableSpl.Rows[index6]["TotTax"].ToString());
                                sprOS2_Sheet1.Cells[index6, 2].Text = _TableSpl.Rows[index6]["OS_CountryName"].ToString();
                                sprOS2_Sheet1.Cells[index6, 3].Text = _TableSpl.Rows[index6]["OS_CountryCode"].ToString();
                                sprOS2_Sheet1.Cells[index6, 4].Text = _TableSpl.Rows[index6]["OS_Article"].ToString();
                                sprOS2_Sheet1.Cells[index6, 5].Text = _TableSpl.Rows[index6]["RateperTreaty"].ToString();
                                sprOS2_Sheet1.Cells[index6, 6].Text = _TableSpl.Rows[index6]["TRCobtained"].ToString();
                                sprOS2_Sheet1.Cells[index6, 7].Text = _TableSpl.Rows[index6]["SecITAct"].ToString();
                                sprOS2_Sheet1.Cells[index6, 8].Text = _TableSpl.Rows[index6]["RateITAct"].ToString();
                                sprOS2_Sheet1.Cells[index6, 9].Text = _TableSpl.Rows[index6]["AppRate"].ToString();
                                string _IncomeType = _TableSpl.Rows[index6]["IncType"].ToString();
                                switch (_IncomeType)
                                {
                                    case "Dividend":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "1ai";
                                        _DividendIncome += Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString());
                                        sprOSAccruDtls_Sheet1.Cells[8, 5].Value = Operators.AddObject(sprOSAccruDtls_Sheet1.Cells[8, 5].Value, Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString()));
                                        break;
                                    case "Interest":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "1b";
                                        txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString()));
                                        break;
                                    case "Rent Income":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "1c";
                                        txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString()));
                                        break;
                                    case "Income of the nature referred to in section 56(2)(x)":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "1d";
                                        break;
                                    case "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "2ai";
                                        txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString()));
                                        break;
                                    case "Any other income chargeable at special rate":
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "2d";
                                        break;
                                    case "Pass through income":
                                        txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(_TableSpl.Rows[(int)index6]["OSIncome"].ToString()));
                                        sprOS2_Sheet1.Cells[(int)index6, 1].Text = "2e";
                                        break;
                                }
                                // The set-off cell takes the outer OthIncome row's amount and is
                                // rewritten on each inner pass. The sprOS2 handler then runs once
                                // per OS_SPI row.
                                sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                                spros2_Change((object)null, null);
                                checked { ++index6; }
                            }
                            break;
                        }
                        // PPF interest, and gold monetisation interest below, are matched and
                        // dropped: no field receives them and no expenses are taken.
                        case "PPF INTEREST":
                            break;
                        case "INCOME FROM OWNING RACE HORSES":
                            txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString()));
                            break;
                        // Deemed income u/s 59 and the u/s 58 disallowance share one target,
                        // txtOSDed58RaceHor, when the extra info is the race-horse text; each case
                        // otherwise has its own box. These assignments replace rather than add, so
                        // only the last matching row counts. Only the 58 case adds expenses.
                        case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                            if (Operators.CompareString(str2, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                break;
                            }

                            txtOSDed59.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "DEDUCTION NOT ALLOWABLE U/S 58":
                            if (Operators.CompareString(str2, "From Owning or Maintaining Race Horses", false) == 0)
                            {
                                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else
                            {
                                txtOSDed58.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "INCOME FROM PATENT U/S 115BBF":
                            _Income115BBF += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        // Family pension replaces rather than adds. The 57(iia) deduction is the
                        // untaxed part, so income 60000 with taxable 45000 gives 15000.
                        case "FAMILY PENSION":
                            txtFamilyPension.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            txtDeductionUs57iia.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()) - Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            break;
                        // For gifts or inadequate consideration, a positive income triggers one
                        // grouped query on OthIncomeImmovable, and each asset type's summed
                        // Difference goes to its own box. Any type not listed, including empty,
                        // falls to the immovable-property inadequate-consideration box. Expenses
                        // are added even when the income is not positive.
                        case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                        case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                            if (Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()) > 0.0)
                            {
                                TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                System.Data.DataTable _TableAsset = Connect.GetTable(TPITRMod1.strsql);
                                Int16 _AssetLast = Convert.ToInt16(_TableAsset.Rows.Count - 1);
                                Int16 _AssetRow = 0;
                                while (_AssetRow <= _AssetLast)
                                {
                                    string _AssetType = _TableAsset.Rows[_AssetRow]["AssetType"].ToString();
                                    string _Difference = Conversions.ToString(Conversion.Val(_TableAsset.Rows[_AssetRow]["Difference"].ToString()));
                                    if (Operators.CompareString(_AssetType, "Money", false) == 0)
                                    {
                                        txtOSaggrtvaluewithoutcons562x.Text = _Difference;
                                    }
                                    else if (Operators.CompareString(_AssetType, "ImmovableWithoutConsideration", false) == 0)
                                    {
                                        txtimmovpropwithoutcons562x.Text = _Difference;
                                    }
                                    else if (Operators.CompareString(_AssetType, "OthWithoutConsideration", false) == 0)
                                    {
                                        txtanyotherpropwithoutcons562x.Text = _Difference;
                                    }
                                    else if (Operators.CompareString(_AssetType, "OthInadequateConsideration", false) == 0)
                                    {
                                        txtanyotherpropinadeqcons562x.Text = _Difference;
                                    }
                                    else
                                    {
                                        txtimmovpropinadeqcons562x.Text = _Difference;
                                    }
                                    checked { ++_AssetRow; }
                                }
                                _TableAsset.Dispose();
                            }
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "INVESTMENT INCOME U/S 115E(A)":
                            _Income115E += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "BANK SAVING A/C INTEREST":
                            txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        // Post office interest uses the taxable amount. OthIncOthInfo "True" sends
                        // it to term deposits, and anything else to savings. When the taxable
                        // amount differs from the gross, the difference is added as an exempt
                        // "Post Office Interest" row.
                        case "POST OFFICE INTEREST":
                            if (Operators.CompareString(_TableHP.Rows[index5]["OthIncOthInfo"].ToString(), "True", false) != 0)
                            {
                                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                                _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            }
                            else
                            {
                                txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                                _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            }
                            if (Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()) != Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()))
                            {
                                // The sheet is grown by one first. The target row works out to
                                // NonEmptyRowCount: with 2 filled rows, 2 - 1 = 1 becomes 2; with
                                // none, -1 becomes 0.
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                                short row5 = Convert.ToInt16(checked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
                                if (row5 < 0)
                                    row5 = (short)0;
                                else
                                    row5 = Convert.ToInt16((int)row5 + 1);
                                sprOtherExemptDetails_Sheet1.Cells[row5, 0].Value = "OTH";
                                sprOtherExemptDetails_Sheet1.Cells[row5, 2].Text = "Post Office Interest";
                                sprOtherExemptDetails_Sheet1.Cells[row5, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()) - Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            break;
                        case "INTEREST ON GOLD MONETISATION SCHEME U/S [10(15)(VI)]":
                            break;
                        // All four fixed-deposit spellings add the gross income to
                        // txtOSTermDeposit, with their expenses.
                        case "INTEREST FROM COOPERATIVE SOCIETY":
                        case "INTEREST ON FIXED DEPOSITES":
                        case "INTEREST ON FIXED(TERM) DEPOSITES":
                        case "BANK FDR INTEREST":
                            txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "INTEREST ON IT REFUND":
                            txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                            _Income115BBG += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        // Interest on compensation adds the taxable amount, not the gross, and
                        // takes no expenses.
                        case "INTEREST ON COMPENSATION OR ENHANCED COMPENSATION U/S 56(2)(VIII)":
                            txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            break;
                        // Deemed income u/s 115BBE is placed by the exact section text in the
                        // extra info. It takes the taxable amount and replaces any earlier value.
                        // An unmatched text fills no box, but its expenses are still counted.
                        case "DEEMED INCOME U/S 115BBE":
                            if (Operators.CompareString(str2, "Cash credits u/s 68", false) == 0)
                            {
                                txtOS68.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(str2, "Unexplained investments u/s 69", false) == 0)
                            {
                                txtOS69.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(str2, "Unexplained money etc. u/s 69A", false) == 0)
                            {
                                txtOS69A.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(str2, "Undisclosed investments etc. u/s 69B", false) == 0)
                            {
                                txtOS69B.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(str2, "Unexplained expenditurte etc. u/s 69C", false) == 0)
                            {
                                txtOS69C.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            else if (Operators.CompareString(str2, "Amount borrowed or repaid on hundi u/s 69D", false) == 0)
                            {
                                txtOS69D.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()));
                            }
                            _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                            break;
                        // Pass-through income whose extra info contains "EXEMPT", in any case, is
                        // skipped; otherwise the gross amount is added.
                        case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                            if (Strings.UCase(str2).Contains("EXEMPT"))
                            {
                                break;
                            }
                            txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        // 89A notified-country benefits load every Retirementbenefit89A row into
                        // sprOS89A. After its handler runs, accrual cell (9,5) takes the value of
                        // txtOSNotified89A.
                        case "RETIREMENT BENEFIT IN A NOTIFIED COUNTRY U/S 89A":
                        {
                            TPITRMod1.strsql = "select * from Retirementbenefit89A  where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                            System.Data.DataTable _TableSpl = Connect.GetTable(TPITRMod1.strsql);
                            Int16 index6 = 0;
                            short num21 = Convert.ToInt16(_TableSpl.Rows.Count - 1);
                            while (index6 <= num21)
                            {
                                if (index6 >= sprOS89A_Sheet1.RowCount - 1)
                                    sprOS89A_Sheet1.RowCount += 1;
                                sprOS89A_Sheet1.Cells[index6, 0].Text = _TableSpl.Rows[index6]["IncDesc"].ToString();
                                sprOS89A_Sheet1.Cells[index6, 1].Text = _TableSpl.Rows[index6]["IncAmount"].ToString();
                                checked { ++index6; }
                            }
                            sprOS89A_Change((object)null, null);
                            sprOSAccruDtls_Sheet1.Cells[9, 5].Value = Conversion.Val(txtOSNotified89A.Text);
                            _TableSpl.Dispose();
                            break;
                        }
                        case "RETIREMENT BENEFIT IN A OTHER THAN NOTIFIED COUNTRY U/S 89A":
                            txtOSOthNotified89A.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "INCOME TAXABLE DURING THE PREVIOUS YEAR ON WHICH RELIEF U/S 89A WAS CLAIMED IN ANY EARLIER PREVIOUS YEAR":
                            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        // Non-resident dividends are totalled for the special-income sheet and
                        // also placed in one accrual column by the period in OthIncOthInfo. Up to
                        // 15/6 is column 1, and the four later periods are columns 2 to 5. The
                        // cell is replaced, not added to. An unknown period adds to the total but
                        // fills no column. The next three cases follow the same pattern on rows 4,
                        // 7, 5 and 6.
                        case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                        {
                            _OS_5A_1A += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            break;
                        }
                        case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                        {
                            // These three totals are members, not locals, and are only ever added
                            // to here.
                            dblDividendIncome115A1AA += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            break;
                        }
                        case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                        {
                            dblDividendIncome115AD1I += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            break;
                        }
                        case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                        {
                            dblDividendIncome115AC1B += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            break;
                        }
                        case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                        {
                            dblDividendIncome115ACA1A += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                            string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                            if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                            {
                                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            }
                            break;
                        }
                        // Business-trust sums and life-insurance receipts each add to their own
                        // text box, with no expenses.
                        case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
                            txtSec562XII.Text = Conversions.ToString(Conversion.Val(txtSec562XII.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        case "ANY SUM RECEIVED,INCLUDING THE AMOUNT ALLOCATED BY WAY OF BONUS,AT ANY TIME DURING A PREVIOUS YEAR,UNDER A LIFE INSURANCE POLICY REFERRED TO IN SECTION 56(2)(XIII)":
                            txtSec562XIII.Text = Conversions.ToString(Conversion.Val(txtSec562XIII.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                            break;
                        default:
                            // Catch-all. Sukanya Samriddhi interest, Members' allowances and rows
                            // whose info says exempt are dropped. The rest are tested in order, so
                            // "INTEREST" anywhere in the text wins over "RENT", and online-game
                            // winnings are matched before the general "WINNINGS" test that would
                            // also catch them.
                            if (!str1.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !str1.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") && !Strings.UCase(str2).Contains("EXEMPT"))
                            {
                                if (str1.Contains("INTEREST"))
                                {
                                    txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                                }
                                else if (str1.Contains("RENT"))
                                {
                                    txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversions.ToDouble(_TableHP.Rows[index5]["OthIncome"]));
                                    _OSExpenses += Conversions.ToDouble(_TableHP.Rows[index5]["OthIncExpenses"]);
                                }
                                else if (Operators.CompareString(str1, "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ", false) == 0)
                                {
                                    // Online-game winnings fill accrual row 1 by period, and other
                                    // winnings fill row 0, using the same period columns as the
                                    // dividend cases.
                                    txtWinningonlinegame.Text = Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                                    if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                }
                                else if (str1.Contains("WINNINGS"))
                                {
                                    txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    string _Month = _TableHP.Rows[index5]["OthIncOthInfo"].ToString();
                                    if (Operators.CompareString(_Month, "Up to 15/6", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/6 to 15/9", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/9 to 15/12", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/12 to 15/3", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                    else if (Operators.CompareString(_Month, "From 16/3 to 31/3", false) == 0)
                                    {
                                        sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString()));
                                    }
                                }
                                else if (Conversion.Val(_TableHP.Rows[index5]["OthIncTaxable"].ToString()) != 0.0 & !Strings.UCase(str2).Contains("EXEMPT"))
                                {
                                    if (Strings.Len(str1) > 50)
                                    {
                                        sprOSOther_Sheet1.Cells[(int)_OSOtherRow, 0].Text = str1.Substring(0, 49);
                                    }
                                    else
                                    {
                                        sprOSOther_Sheet1.Cells[(int)_OSOtherRow, 0].Text = str1;
                                    }
                                    sprOSOther_Sheet1.Cells[(int)_OSOtherRow, 1].Value = Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                                    _OSOtherRow = Convert.ToInt16(_OSOtherRow + 1);
                                    _OSExpenses += Conversion.Val(_TableHP.Rows[index5]["OthIncExpenses"].ToString());
                                }
                            }
                            break;
                    }
                }
                else if (Operators.CompareString(_TableHP.Rows[index5]["MinorNo"].ToString(), "1", false) == 0 && (Operators.CompareString(str1, "OTHER DIVIDEND", false) == 0 | Operators.CompareString(str1, "DIVIDEND", false) == 0 | Operators.CompareString(str1, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0))
                {
                    _MinorDividend += Conversion.Val(_TableHP.Rows[index5]["OthIncome"].ToString());
                }
                checked { ++index5; }
            }
            // Special-rate rows are appended to sprOSSI with a fixed code and the total, one row
            // per non-zero income. _Item1 continues across these blocks and the four further ones
            // after the minor section.
            if (_OS_5A_1A != 0.0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = _OS_5A_1A;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }

            if (dblDividendIncome115A1AA > 0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = dblDividendIncome115A1AA;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            if (dblDividendIncome115AC1B > 0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = dblDividendIncome115AC1B;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }

            if (dblDividendIncome115ACA1A > 0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5ACA1a";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = dblDividendIncome115ACA1A;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            if (dblDividendIncome115AD1I > 0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = dblDividendIncome115AD1I;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            // Common expenses: "Depreciation" adds to the section 57 depreciation box, the 89A
            // relief text replaces txtIncreliefus89AOS, "Dividend u/s 57(i)" replaces
            // txtUsrIntExp57, and every other description adds to _OSExpenses.
            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            _TableHP = new DataTable();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            Int16 num25 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 num26 = 0;
            while (num26 <= num25)
            {
                var tab = _TableHP.Rows[num26]["ExpenseDescription"];
                if (Operators.ConditionalCompareObjectEqual(tab, "Depreciation", false))
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(_TableHP.Rows[num26]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(tab, "Income claimed for relief from taxation u/s 89A", false))
                {
                    txtIncreliefus89AOS.Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[num26]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(tab, "Dividend u/s 57(i)", false))
                {
                        txtUsrIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(_TableHP.Rows[num26]["Amount"])));
                    }
                else
                {
                    _OSExpenses += Conversion.Val(RuntimeHelpers.GetObjectValue(_TableHP.Rows[num26]["Amount"]));
                }
                checked { ++num26; }
            }

            // Minor income rows fill the clubbing sheet from row 0. rowCount starts at the exempt
            // sheet's filled rows, so exemption lines append after any post office rows added
            // above.
            TPITRMod1.strsql = "Select * From OthPersonIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.ToString() + "'";
            _TableHP = new DataTable();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            int rowCount = sprOtherExemptDetails_Sheet1.NonEmptyRowCount;
            double num27 = 0.0;
            Int16 row1 = 0;
            Int16 num28 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 num29 = 0;
            while (num29 <= num28)
            {
                if (rowCount >= sprOtherExemptDetails_Sheet1.RowCount)
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                if (row1 >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[row1, 0].Text = _TableHP.Rows[num29]["MinorName"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 1].Text = _TableHP.Rows[num29]["MinorPAN"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 2].Text = TPITRMod1.TrimSpaces(_TableHP.Rows[num29]["MinorAadhar"].ToString());
                sprMinorIncome_Sheet1.Cells[row1, 3].Text = _TableHP.Rows[num29]["Relation"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 4].Value = Conversion.Val(_TableHP.Rows[num29]["Income"].ToString());
                sprMinorIncome_Sheet1.Cells[row1, 5].Value = "OS";
                // Old regime only: the first 1500 of each minor's income moves to an exempt row.
                // For example, 5000 becomes 3500 with an exempt row of 1500, and 1200 becomes 0
                // with an exempt row of 1200. BankSavingInt80TTA is collected into num27 only when
                // income exceeds 1500. Under the new regime the income is shown in full and no
                // exempt row is added.
                if (!blnNewTaxRegime)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprMinorIncome_Sheet1.Cells[row1, 4].Value)) > 1500.0)
                    {
                        sprMinorIncome_Sheet1.Cells[row1, 4].Value = Conversion.Val(sprMinorIncome_Sheet1.Cells[(int)row1, 4].Value.ToString()) - 1500.0;
                        num27 += Conversion.Val(_TableHP.Rows[num29]["BankSavingInt80TTA"].ToString());
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 1].Text = Conversions.ToString(1500);
                        rowCount = checked(rowCount + 1);
                    }
                    else
                    {
                        sprMinorIncome_Sheet1.Cells[row1, 4].Value = 0;
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails_Sheet1.Cells[rowCount, 1].Text = Conversions.ToString(Conversion.Val(_TableHP.Rows[num29]["Income"].ToString()));
                        rowCount = checked(rowCount + 1);
                    }
                }

                row1 = Convert.ToInt16(row1 + 1);
                checked { ++num29; }
            }

            // Spouse rows follow the minors in the same sheet, continuing row1, with no exemption
            // applied.
            TPITRMod1.strsql = "select * from SpouseDtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            _TableHP = new DataTable();
            _TableHP = Connect.GetTable(TPITRMod1.strsql);
            Int16 num30 = Convert.ToInt16(_TableHP.Rows.Count - 1);
            Int16 index8 = 0;
            while (index8 <= num30)
            {
                if (row1 >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[row1, 0].Text = _TableHP.Rows[index8]["SpouseName"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 1].Text = _TableHP.Rows[index8]["SpousePAN"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 2].Text = TPITRMod1.TrimSpaces(_TableHP.Rows[index8]["SpouseAadhar"].ToString());
                sprMinorIncome_Sheet1.Cells[row1, 3].Text = _TableHP.Rows[index8]["SpouseRelation"].ToString();
                sprMinorIncome_Sheet1.Cells[row1, 4].Value = Conversion.Val(_TableHP.Rows[index8]["SpouseAmt"].ToString());
                sprMinorIncome_Sheet1.Cells[row1, 5].Value = "OS";
                row1 = Convert.ToInt16(row1 + 1);
                checked { ++index8; }
            }
            // Runs only when tax details exist. num27 is added to savings interest. What is left
            // of ClubbingIncome after that interest and the minor dividends decides the "Minor
            // Income" line. A positive remainder becomes its amount. A negative one with minor
            // dividends sets _MinorDividend to ClubbingIncome minus num27 (10000, 2000 and 12000
            // give 8000) and leaves the amount cell unwritten. Otherwise the amount is 0.
            if (dtTaxDetails.Rows.Count > 0)
            {
                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + num27);
                if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - num27 - _MinorDividend != 0.0)
                {
                    // The line goes in the first row past the filled ones, growing the sheet when
                    // needed.
                    row1 = Convert.ToInt16(sprOSOther_Sheet1.NonEmptyRowCount);
                    if (row1 >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    sprOSOther_Sheet1.Cells[row1, 0].Text = "Minor Income";
                    if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - num27 - _MinorDividend > 0.0)
                    {
                        sprOSOther_Sheet1.Cells[row1, 1].Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - num27 - _MinorDividend);
                    }
                    else if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - num27 - _MinorDividend < 0.0 & _MinorDividend > 0.0)
                    {
                        _MinorDividend = _MinorDividend + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - num27 - _MinorDividend;
                    }
                    else
                    {
                        sprOSOther_Sheet1.Cells[row1, 1].Text = Conversions.ToString(0);
                    }
                }
            }
            // The dividend box combines the assessee's dividends and the minors' dividends as
            // adjusted above.
            txtDividendOthThan22e.Text = Conversions.ToString(_DividendIncome + _MinorDividend);
            if (_Income115A1B != 0.0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5A1bA";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = _Income115A1B;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            if (_Income115E > 0.0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = _Income115E;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            if (_Income115BBG > 0.0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = _Income115BBG;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            if (_Income115BBF > 0.0)
            {
                if (_Item1 >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[(int)_Item1, 0].Value = "5BBF";
                sprOSSI_Sheet1.Cells[(int)_Item1, 1].Value = _Income115BBF;
                _Item1 = Convert.ToInt16(_Item1 + 1);
            }
            // All section 57 expenses gathered above and from common expenses are written once
            // here, before the generic and special-income handlers run on the finished sheets.
            txtExpensesSec57.Text = Conversions.ToString(_OSExpenses);
            sprOSOther_Change((object)null, null);
            sprOSSI_Change((object)null, null);


            #region "OS 5A(1)(B) Div U/S 2(22)(i)
            // Quarterly split of dividends, done only when the dividend total is positive. Each
            // DIV10(34) row is placed by date into row 2 of the accrual sheet, using the first
            // four characters of strFY as the starting year. The cut-offs are before 16 June, 16
            // September and 16 December of that year, before 16 March of the next, and on or
            // before 31 March of the next. With strFY starting "2024", a dividend dated 20/10/2024
            // adds to column 3.
            if (Conversion.Val(txtDividendOthThan22e.Text) > 0.0)
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' And DivDesc='DIV10(34)' order by RowNo";
                System.Data.DataTable _TabelDiv = Connect.GetTable(TPITRMod1.strsql);
                short index9 = Convert.ToInt16(_TabelDiv.Rows.Count - 1);
                Int16 index10 = 0;
                DateTime _UpToDate = default(DateTime);
                while (index10 <= index9)
                {
                    // An unparseable date keeps the previous row's date. On the first row that is
                    // DateTime's default value, which falls in column 1.
                    if (Information.IsDate(_TabelDiv.Rows[index10]["DividentDate"].ToString()))
                    {
                        _UpToDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(_TabelDiv.Rows[index10]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(_TabelDiv.Rows[index10]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(_TabelDiv.Rows[index10]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(_TabelDiv.Rows[index10]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(_TabelDiv.Rows[index10]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(_TabelDiv.Rows[index10]["DividentInc"].ToString()));
                    }
                    checked { ++index10; }
                }
                // Columns 5 down to 1 of accrual row 1 are then checked against the remaining
                // dividend total. A positive cell that is not smaller than what is left is cut
                // down to it, and the total drops to 0. A smaller cell is subtracted from the
                // total. Other cells are zeroed. For example, with total 10000, a column 5 of 4000
                // leaves 6000, a column 4 of 8000 becomes 6000, and columns 3 to 1 become 0.
                _DividendIncome += _MinorDividend;

                short i = 5;
                do
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, i].Value)) > 0.0 & _DividendIncome > 0.0)
                    {
                        double num24 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, i].Value));
                        if (_DividendIncome > num24)
                        {
                            _DividendIncome = _DividendIncome - num24;
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[1, i].Value = _DividendIncome;
                            _DividendIncome = 0.0;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[1, i].Value = 0;
                    }
                    i = checked((short)(i - 1));
                }
                while (i >= 1);
            }
            #endregion
            #region "OS 5A(1)(bA) DIV U/S 2(22)(ii),(iii),(iv)
            // The same date split is applied to the DIVUS2(22)F rows in accrual row 10. It runs
            // only when the 2(22)(f) dividend box is positive, and there is no capping pass
            // afterwards.
            if (Conversion.Val(txtDividend22f.Text) > 0.0)
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'And DivDesc='DIVUS2(22)F' order by RowNo";
                System.Data.DataTable _TabelDiv = Connect.GetTable(TPITRMod1.strsql);
                short index11 = Convert.ToInt16(_TabelDiv.Rows.Count - 1);
                Int16 index12 = 0;
                DateTime _UpToDate = default(DateTime);
                while (index12 <= index11)
                {
                    if (Information.IsDate(_TabelDiv.Rows[index12]["DividentDate"].ToString()))
                    {
                        _UpToDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(_TabelDiv.Rows[index12]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 1].Value)) + Conversion.Val(_TabelDiv.Rows[index12]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 2].Value)) + Conversion.Val(_TabelDiv.Rows[index12]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 3].Value)) + Conversion.Val(_TabelDiv.Rows[index12]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 4].Value)) + Conversion.Val(_TabelDiv.Rows[index12]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(_UpToDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 5].Value)) + Conversion.Val(_TabelDiv.Rows[index12]["DividentInc"].ToString()));
                    }
                    checked { ++index12; }
                }

            }
            #endregion

            _TableHP.Dispose();
            // The remaining schedules are filled in this order. The total capital gain is read
            // from cell (10,12) of the set-off sheet after its handler has run.
            HRACalculation();
            FillScheduleCG();
            CalculateTotalCG();
            sprCGSetOffLOsses_Change((object)null, null);
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[10, 12].Value)));
            FillDeductionDetails();
            FillExemptIncome();
            FillScheduleCYLA_BFLA_CFL();
            FillScheduleSI();
            // Donations, 80C-type and 80E-family deductions are filled only under the old regime.
            // The 80GGC, 80DD and 80U details and everything after them are filled under either
            // regime.
            if (!blnNewTaxRegime)
            {
                FillDonations();
                Fill80CCEDetails();
                FillDeduction80E_80EE_80EEA_80EEB_Details();
            }
            FillDeduction80GGC_80DD_80U();
            FillScheduleTDS();
            FillAMT_AMTC();
            FillTaxDetails();
            FillOtherSchedule();
            FillITRU();
            // The foreign-assets answer is fetched as a single value and its text placed straight
            // into the combo.
            TPITRMod1.strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            cboYNOutsideIndia.Text = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
        }
    }
}

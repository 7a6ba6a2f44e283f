/*
 * Loads one assessee's saved return data for one assessment year (TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY) into this form's text boxes, combos and spreadsheet grids. FillFromDataBase
 * first fills the header, opt-out, verification, address, bank, residency, director and
 * unlisted-share sections from database queries and the preloaded dtAssesseeInfo and
 * TPITRMod1.dtOption tables. It then calls the schedule fill methods in a fixed order, because
 * later ones read grid cells written or recalculated by earlier ones. Every query goes through the
 * shared TPITRMod1.strsql field, which each step overwrites, and the assessment-year text is
 * passed through SqlEscape before it goes into a quoted literal.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Doubles each single quote so the value can sit inside a '...' SQL string literal, e.g.
        /// O'Neil becomes O''Neil; a null input gives an empty string.
        /// </summary>
        private static string SqlEscape(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Fills the whole form from stored data; any exception stops the fill at that point, is
        /// reported and logged, and leaves the form partly filled.
        /// </summary>
        private void FillFromDataBase()
        {
            // In this checked block an overflowing cast or increment, such as the short row
            // counters below, throws OverflowException and so ends up in the catch.
            checked
            {
                try
                {
                    // The regime combo mirrors the blnNewTaxRegime field, which later also decides
                    // whether the deduction schedules are loaded.
                    if (blnNewTaxRegime)
                    {
                        cboNewTaxRegime.Text = "Yes";
                    }
                    else
                    {
                        cboNewTaxRegime.Text = "No";
                    }

                    // The assessee number goes into the SQL as a bare number; only the year text
                    // is quote-escaped.
                    TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlEscape(TPITRMod1.strAY) + "'";
                    // These three combos are cleared first, so they show nothing when no Form10IEA
                    // row exists.
                    this.cbo1.SelectedIndex = -1;
                    this.cbo2.SelectedIndex = -1;
                    this.cbo3.SelectedIndex = -1;
                    DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
                    if (dataTable.Rows.Count > 0)
                    {
                        // Only the first matching row is read; any others are ignored.
                        string left = dataTable.Rows[0]["OutnewtaxRegime115BAC"].ToString();
                        // The stored text is folded into three combo values: "Yes-within the due
                        // date" becomes Yes, "Yes-but beyond the due date" and "No" become No,
                        // "NA" stays NA, and any other text leaves the combo unchanged.
                        if (Operators.CompareString(left, "Yes-within the due date", false) == 0)
                        {
                            this.cboOutNewTax.Text = "Yes";
                        }
                        else if (Operators.CompareString(left, "Yes-but beyond the due date", false) == 0 || Operators.CompareString(left, "No", false) == 0)
                        {
                            this.cboOutNewTax.Text = "No";
                        }
                        else if (Operators.CompareString(left, "NA", false) == 0)
                        {
                            this.cboOutNewTax.Text = "NA";
                        }
                        this.mskForm10IEADate.Text = dataTable.Rows[0]["Form10IEAAckDate"].ToString();
                        this.txtForm10IEAAckNo.Text = dataTable.Rows[0]["Form10IEAAckno"].ToString();
                        this.cbo1.Text = dataTable.Rows[0]["OutnewtaxRegime115BAC1"].ToString();
                        this.mskForm10IEADate1.Text = dataTable.Rows[0]["Form10IEAAckDate1"].ToString();
                        this.txtForm10IEAAckNo1.Text = dataTable.Rows[0]["Form10IEAAckno1"].ToString();
                        this.cbo2.Text = dataTable.Rows[0]["OutnewtaxRegime115BAC2"].ToString();
                        this.mskForm10IEADate2.Text = dataTable.Rows[0]["Form10IEAAckDate2"].ToString();
                        this.txtForm10IEAAckNo2.Text = dataTable.Rows[0]["Form10IEAAckno2"].ToString();
                        this.cbo3.Text = dataTable.Rows[0]["OutnewtaxRegime115BAC3"].ToString();
                        this.mskForm10IEADate3.Text = dataTable.Rows[0]["Form10IEAAckDate3"].ToString();
                        this.txtForm10IEAAckNo3.Text = dataTable.Rows[0]["Form10IEAAckno3"].ToString();
                        // The opt-out method combo goes to its first entry whether or not a row
                        // was found.
                        this.cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
                    }
                    else
                    {
                        // With no stored row, both opt-out combos default to No.
                        this.cboOutNewTax.Text = "No";
                        this.cboOutNewTax1.Text = "No";
                        this.cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
                    }

                    dataTable.Dispose();
                    // Everything up to the SEBI number is filled only when the assessee table has
                    // at least one row.
                    if (dtAssesseeInfo.Rows.Count > 0)
                    {
                        this.txtFirstName.Text = dtAssesseeInfo.Rows[0]["FirstName"].ToString();
                        this.txtMiddleName.Text = dtAssesseeInfo.Rows[0]["MiddleName"].ToString();
                        this.txtLastName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
                        this.cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
                        this.txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                        this.mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                        this.cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                        // For an HUF, the verification block comes from the Auth columns; for any
                        // other status it comes from either the representative or the assessee.
                        if (Operators.CompareString(this.cboStatus.Text, "HUF", false) == 0)
                        {
                            this.txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                            this.txtFullName.Text = dtAssesseeInfo.Rows[0]["AuthName"].ToString();
                            this.txtFatherName.Text = dtAssesseeInfo.Rows[0]["AuthFName"].ToString();
                            // The verification date is always today, formatted dd/MM/yyyy, not a
                            // stored value.
                            this.mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                            // Interaction.IIf works out both of its branches before it picks one;
                            // an empty AuthCap gives the default "K-Karta", and a stored plain
                            // "Karta" is rewritten to "K-Karta" on the next line.
                            this.cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                            if (Operators.CompareString(this.cboCapacity.Text, "Karta", false) == 0)
                            {
                                this.cboCapacity.Text = "K-Karta";
                            }

                            // The HUF branch fixes the shared exemption slab at 250000; the other
                            // branch calls Connect.CheckSeniorCitizen with the year, date of birth
                            // and residential status instead.
                            TPITRMod1.dblExemptionSlab = 250000.0;
                        }
                        else
                        {
                            Connect.CheckSeniorCitizen(TPITRMod1.strAY, this.mskDOB.Text, this.cboResStatus.Text);
                            // RepFlag is compared as the text "True", so any other value, empty
                            // included, uses the assessee's own name, father's name and PAN.
                            if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                            {
                                this.txtFullName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                                this.txtFatherName.Text = dtAssesseeInfo.Rows[0]["RepfatherName"].ToString();
                                this.txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                            }
                            else
                            {
                                this.txtFullName.Text = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString();
                                this.txtFatherName.Text = dtAssesseeInfo.Rows[0]["FatherName"].ToString();
                                this.txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                            }

                            this.mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                            // For a non-HUF assessee an empty AuthCap defaults to "S-Self"; there
                            // is no Karta-style rewrite here.
                            this.cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                        }

                        // Each option key is looked up with DataTable.Select; when a key is
                        // missing its text box is left unchanged, and when a key appears more than
                        // once only the first match is used.
                        if (TPITRMod1.dtOption.Rows.Count > 0)
                        {
                            if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                            {
                                this.txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                            }

                            if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                            {
                                this.txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                            }

                            if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                            {
                                this.txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                                // chkERI is only ever checked here, when the trimmed intermediary
                                // name is not empty; it is never unchecked.
                                if (Operators.CompareString(this.txtIntemediaryName.Text.Trim(), "", false) != 0)
                                {
                                    this.chkERI.Checked = true;
                                }
                            }

                            if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                            {
                                this.txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
                            }
                        }

                        // The non-short-circuit | works out both comparisons; an empty or "False"
                        // ResAddressFlag loads the PA-prefixed address columns, any other value
                        // loads the RA-prefixed ones.
                        if (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "", false) == 0 | Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "False", false) == 0)
                        {
                            this.txtAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
                            this.txtAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
                            this.txtAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
                            this.txtAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
                            this.txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
                            this.txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
                            this.cboState.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
                            this.txtSTDCode.Text = dtAssesseeInfo.Rows[0]["PASTDCode"].ToString();
                            this.txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["PAPhone"].ToString();
                        }
                        else
                        {
                            this.txtAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
                            this.txtAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
                            this.txtAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
                            this.txtAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
                            this.txtCity.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
                            this.txtPIN.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
                            this.cboState.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
                            this.txtSTDCode.Text = dtAssesseeInfo.Rows[0]["RASTDCode"].ToString();
                            this.txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["RAPhone"].ToString();
                        }

                        // A blank or whitespace-only country name falls back to India.
                        if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                        {
                            this.cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                        }
                        else
                        {
                            this.cboCountry.Text = "India";
                        }

                        this.txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                        this.txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                        this.txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                        this.txtEmail2.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                        this.txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());
                        this.txtAadharId.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString());
                        this.txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());
                        // The representative section is filled only when RepFlag is "True";
                        // otherwise only cboRep is set to No and the representative fields keep
                        // whatever they held.
                        if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                        {
                            this.cboRep.Text = "Yes";
                            this.txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                            this.txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
                            this.mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                            this.cboRepCapacity.Text = dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
                        }
                        else
                        {
                            this.cboRep.Text = "No";
                        }

                        this.cboFiiFpiFlag.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
                        this.txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                    }

                    this.txtLEIno.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                    this.mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
                    // Bank rows are split between two grids, and num2 and num3 hold the next free
                    // row in the domestic and foreign grids respectively.
                    DataTable dataTable2 = new DataTable();
                    TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
                    dataTable2 = Connect.GetTable(TPITRMod1.strsql);
                    // For an empty result num is -1, so the loop does not run.
                    int num = dataTable2.Rows.Count - 1;
                    short num2 = 0;
                    short num3 = 0;
                    for (int i = 0; i <= num; i++)
                    {
                        // A SWIFT code longer than two characters sends the row to the foreign
                        // grid; an empty or two-character code sends it to the domestic grid,
                        // which is keyed by IFSCCode.
                        if (Strings.Len(dataTable2.Rows[i]["SWIFTCode"].ToString()) > 2)
                        {
                            // The grid grows whenever the target row is the last one, so an empty
                            // row always stays below the data; for example, with RowCount 3,
                            // writing row 2 raises RowCount to 4.
                            if ((int)num3 >= this.sprBankForeign_Sheet1.RowCount - 1)
                            {
                                sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
                            }
                            this.sprBankForeign_Sheet1.Cells[(int)num3, 0].Text = Strings.Trim(dataTable2.Rows[i]["SWIFTCode"].ToString());
                            this.sprBankForeign_Sheet1.Cells[(int)num3, 1].Text = dataTable2.Rows[i]["BankName"].ToString();
                            this.sprBankForeign_Sheet1.Cells[(int)num3, 2].Text = dataTable2.Rows[i]["AccountNumber"].ToString();
                            this.sprBankForeign_Sheet1.Cells[(int)num3, 3].Text = dataTable2.Rows[i]["CountryName"].ToString();
                            num3 += 1;
                        }
                        else
                        {
                            if ((int)num2 >= this.sprSchBA_Sheet1.RowCount - 1)
                            {
                                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
                            }
                            this.sprSchBA_Sheet1.Cells[(int)num2, 0].Text = Strings.Trim(dataTable2.Rows[i]["IFSCCode"].ToString());
                            this.sprSchBA_Sheet1.Cells[(int)num2, 1].Text = dataTable2.Rows[i]["BankName"].ToString();
                            this.sprSchBA_Sheet1.Cells[(int)num2, 2].Text = dataTable2.Rows[i]["AccountNumber"].ToString();
                            this.sprSchBA_Sheet1.Cells[(int)num2, 4].Text = dataTable2.Rows[i]["AccountType"].ToString();
                            // Column 3 is "Yes" when the Bank table has exactly one row, counting
                            // foreign rows too; otherwise it follows the ECS column, where only
                            // "Y" gives Yes.
                            if (dataTable2.Rows.Count == 1)
                            {
                                this.sprSchBA_Sheet1.Cells[(int)num2, 3].Text = "Yes";
                            }
                            else if (Operators.CompareString(dataTable2.Rows[i]["ECS"].ToString(), "Y", false) == 0)
                            {
                                this.sprSchBA_Sheet1.Cells[(int)num2, 3].Text = "Yes";
                            }
                            else
                            {
                                this.sprSchBA_Sheet1.Cells[(int)num2, 3].Text = "No";
                            }
                            num2 += 1;
                        }
                    }

                    // SchBBank rows continue from the current num2 and num3, so they are appended
                    // below the Bank rows in the same two grids.
                    TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
                    DataTable dataTable3 = new DataTable();
                    dataTable3 = Connect.GetTable(TPITRMod1.strsql);
                    if (dataTable3.Rows.Count > 0)
                    {
                        // The row count is narrowed to short inside the checked block, so more
                        // than 32768 rows would throw OverflowException.
                        int num4 = (int)checked((short)(dataTable3.Rows.Count - 1));
                        // The loop index is the form field intM rather than a local, so its value
                        // remains after this method.
                        this.intM = 0;
                        while (intM <= num4)
                        {
                            // Both grids are grown before the row's type is known, so the grid
                            // that does not receive the row can gain an extra blank row.
                            if ((int)num2 >= this.sprSchBA_Sheet1.RowCount - 1)
                            {
                                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
                            }
                            if ((int)num3 >= this.sprBankForeign_Sheet1.RowCount - 1)
                            {
                                sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
                            }
                            // Unlike the Bank loop, the SWIFT code is trimmed before its length
                            // test here, so a padded short code still counts as domestic.
                            if (Strings.Len(Strings.Trim(dataTable3.Rows[intM]["SWIFTCode"].ToString())) > 2)
                            {
                                this.sprBankForeign_Sheet1.Cells[(int)num3, 0].Text = Strings.Trim(dataTable3.Rows[intM]["SWIFTCode"].ToString());
                                this.sprBankForeign_Sheet1.Cells[(int)num3, 1].Text = dataTable3.Rows[intM]["BankName"].ToString();
                                this.sprBankForeign_Sheet1.Cells[(int)num3, 3].Text = dataTable3.Rows[intM]["AccountNumber"].ToString();
                                this.sprBankForeign_Sheet1.Cells[(int)num3, 2].Text = dataTable3.Rows[intM]["CountryName"].ToString();
                                num3 += 1;
                            }
                            else
                            {
                                // For domestic rows in this table the IFSC column feeds column 0
                                // and BalanceAmount feeds column 4.
                                this.sprSchBA_Sheet1.Cells[(int)num2, 0].Text = dataTable3.Rows[intM]["IFSC"].ToString();
                                this.sprSchBA_Sheet1.Cells[(int)num2, 1].Text = dataTable3.Rows[intM]["BankName"].ToString();
                                this.sprSchBA_Sheet1.Cells[(int)num2, 2].Text = dataTable3.Rows[intM]["AccountNumber"].ToString();
                                this.sprSchBA_Sheet1.Cells[(int)num2, 4].Text = dataTable3.Rows[intM]["BalanceAmount"].ToString();
                                // Here column 3 depends only on whether SchBBank has exactly one
                                // row; there is no ECS check.
                                if (dataTable3.Rows.Count == 1)
                                {
                                    this.sprSchBA_Sheet1.Cells[(int)num2, 3].Text = "Yes";
                                }
                                else
                                {
                                    this.sprSchBA_Sheet1.Cells[(int)num2, 3].Text = "No";
                                }
                                num2 += 1;
                            }
                            intM += 1;
                        }
                    }

                    // The bank flag is set to Yes when at least one domestic row was written; it
                    // is never set to No here.
                    if ((int)num2 > 0)
                    {
                        this.cboBankFlag.Text = "Yes";
                    }

                    // The sub-residential status and non-resident details are loaded only for a
                    // status other than HUF.
                    if (Operators.CompareString(this.cboStatus.Text, "HUF", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlEscape(TPITRMod1.strAY) + "'";
                        dataTable2 = new DataTable();
                        dataTable2 = Connect.GetTable(TPITRMod1.strsql);
                        if (dataTable2.Rows.Count > 0)
                        {
                            string left = dataTable2.Rows[0]["SubResStatus"].ToString();
                            // Four stored section texts map onto two combo entries: 6(1)(a) and
                            // 6(6)(a) give index 0, 6(1)(c) and the "729 Days" variant give index
                            // 1, and any other text also gives index 0.
                            if (Operators.CompareString(left, "section 6(1)(a)", false) == 0)
                            {
                                this.cboSubResident.SelectedIndex = 0;
                            }
                            else if (Operators.CompareString(left, "section 6(1)(c)", false) == 0)
                            {
                                this.cboSubResident.SelectedIndex = 1;
                            }
                            else if (Operators.CompareString(left, "section 6(6)(a)", false) == 0)
                            {
                                this.cboSubResident.SelectedIndex = 0;
                            }
                            else if (Operators.CompareString(left, "729 Days section 6(6)(a)", false) == 0)
                            {
                                this.cboSubResident.SelectedIndex = 1;
                            }
                            else
                            {
                                this.cboSubResident.SelectedIndex = 0;
                            }

                            this.cboNonResJuri.Text = dataTable2.Rows[0]["Non_Res_Juri"].ToString();
                            this.txtNonResTIN.Text = dataTable2.Rows[0]["Non_Res_TIN"].ToString();
                            this.txtNonResPeriod.Text = dataTable2.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
                            this.txtNonResTIN2.Text = dataTable2.Rows[0]["Non_Res_POI_TIN"].ToString();
                        }
                    }

                    // This early No is replaced below, once the director and unlisted-share grids
                    // are filled, by checks on whether those grids hold any data.
                    if (Operators.CompareString(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) == 0)
                    {
                        this.cboUnlisted.Text = "No";
                        this.cboDirector.Text = "No";
                    }

                    TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' order by RowID";
                    // Clear empties the old table, and the next line then replaces the reference
                    // with a fresh result anyway.
                    dataTable2.Clear();
                    dataTable2 = Connect.GetTable(TPITRMod1.strsql);
                    int num5 = dataTable2.Rows.Count - 1;
                    for (int j = 0; j <= num5; j++)
                    {
                        // This keeps the same one-spare-row rule as the bank grids, using the loop
                        // index directly because every row is written.
                        if (j >= this.sprDirector_Sheet1.RowCount - 1)
                        {
                            sprDirector_Sheet1.RowCount = sprDirector_Sheet1.RowCount + 1;
                        }
                        this.sprDirector_Sheet1.Cells[j, 0].Text = dataTable2.Rows[j]["DirName"].ToString();
                        this.sprDirector_Sheet1.Cells[j, 1].Text = dataTable2.Rows[j]["ComType"].ToString();
                        this.sprDirector_Sheet1.Cells[j, 2].Text = dataTable2.Rows[j]["DirPAN"].ToString();
                        this.sprDirector_Sheet1.Cells[j, 3].Text = dataTable2.Rows[j]["ShareType"].ToString();
                        this.sprDirector_Sheet1.Cells[j, 4].Text = dataTable2.Rows[j]["DirDIN"].ToString();
                    }

                    // The Yes/No is worked out from the grid's NonEmptyRowCount rather than the
                    // query's row count.
                    if (this.sprDirector_Sheet1.NonEmptyRowCount > 0)
                    {
                        this.cboDirector.Text = "Yes";
                    }
                    else
                    {
                        this.cboDirector.Text = "No";
                    }

                    TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' order by RowID";
                    dataTable2.Clear();
                    dataTable2 = Connect.GetTable(TPITRMod1.strsql);
                    int num6 = dataTable2.Rows.Count - 1;
                    for (int k = 0; k <= num6; k++)
                    {
                        if (k >= this.sprUnlisted_Sheet1.RowCount - 1)
                        {
                            sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
                        }
                        this.sprUnlisted_Sheet1.Cells[k, 0].Text = dataTable2.Rows[k]["ComName"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 1].Text = dataTable2.Rows[k]["ComType"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 2].Text = dataTable2.Rows[k]["ComPAN"].ToString();
                        // Most of these cells are set through Value, not Text, so the grid's own
                        // cell types decide how the strings are shown.
                        this.sprUnlisted_Sheet1.Cells[k, 3].Value = dataTable2.Rows[k]["OP_Shares"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 4].Value = dataTable2.Rows[k]["OP_CostAqu"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 5].Value = dataTable2.Rows[k]["Acq_Shares"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 6].Value = dataTable2.Rows[k]["Acq_Date"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 7].Value = dataTable2.Rows[k]["Acq_FVPS"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 8].Value = dataTable2.Rows[k]["Acq_IssuePriceShare"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 9].Value = dataTable2.Rows[k]["Acq_PurchasePrice"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 10].Value = dataTable2.Rows[k]["ST_Shares"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 11].Value = dataTable2.Rows[k]["ST_SalesPrice"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 12].Value = dataTable2.Rows[k]["CB_Shares"].ToString();
                        this.sprUnlisted_Sheet1.Cells[k, 13].Value = dataTable2.Rows[k]["CB_Acquisition"].ToString();
                    }

                    if (this.sprUnlisted_Sheet1.NonEmptyRowCount > 0)
                    {
                        this.cboUnlisted.Text = "Yes";
                    }
                    else
                    {
                        this.cboUnlisted.Text = "No";
                    }

                    // The residency table is read again here for every status, HUF included, to
                    // fill the Yes/No and amount pairs.
                    TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlEscape(TPITRMod1.strAY) + "'";
                    dataTable2 = new DataTable();
                    dataTable2 = Connect.GetTable(TPITRMod1.strsql);
                    if (dataTable2.Rows.Count > 0)
                    {
                        this.cboSevenProvo.Text = dataTable2.Rows[0]["SevenProvo139YN"].ToString();
                        this.cboDiposited1Crore.Text = dataTable2.Rows[0]["Deposited1CroreYN"].ToString();
                        this.txtDiposited1Crore.Text = dataTable2.Rows[0]["Deposited1CroreAmt"].ToString();
                        this.cboTravelExpenses.Text = dataTable2.Rows[0]["TravelExpensesYN"].ToString();
                        this.txtTravelExpenses.Text = dataTable2.Rows[0]["TravelExpensesAmt"].ToString();
                        this.cboElectric.Text = dataTable2.Rows[0]["ElectricYN"].ToString();
                        this.txtElectric.Text = dataTable2.Rows[0]["ElectricAmt"].ToString();
                    }

                    // From here on, the schedule fills run in a dependent order: the capital gains
                    // total and the business set-off both read grid cells that earlier calls have
                    // just filled or recalculated.
                    dataTable2.Dispose();
                    this.FillScheduleSalary_HP_OS();
                    this.HRACalculation();
                    this.FillScheduleBS();
                    this.FillSchedulePL();
                    this.FillScheduleBP();
                    this.FillScheduleCG();
                    // The change handler is called directly with null arguments to recompute the
                    // set-off grid before its cell [10,12] is read.
                    this.sprCGSetOffLOsses_Change(null, null);
                    // Conversion.Val gives 0 for an empty or non-numeric cell, so the total shows
                    // 0 rather than failing.
                    this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[10, 12].Value)));
                    this.FillExemptIncome();
                    this.FillScheduleCYLA_BFLA_CFL_UD();
                    // The value in cell [100,5] of the business schedule grid, filled by
                    // FillScheduleBP above, is passed to BPSetOff.
                    this.BPSetOff(Conversions.ToDouble(this.sprSchBP_Sheet1.Cells[100, 5].Value));
                    this.FillSchedule_SI_SPI_IP();
                    this.FillDepreciation();
                    this.FillDeductionDetails();
                    //NewTax no deductions
                    if (!blnNewTaxRegime)
                    {
                        this.FillDonations();
                        this.Fill80CCEDetails();
                        this.FillDeduction80E_80EE_80EEA_80EEB_Details();
                    }
                    this.FillDeduction80GGC_80DD_80U();
                    this.FillOtherSchedule();
                    this.FillScheduleTDS();
                    this.FillAuditorDetails_OI_QD();
                    this.FillAMT_AMTC();
                    // The non-short-circuit | works out both tests; if either the combo says Yes
                    // or the flag is set, the deemed total is zeroed before FillTaxDetails runs.
                    if (Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0 | blnNewTaxRegime)
                    {
                        this.txtDeemedTot115JC.Text = Conversions.ToString(0);
                    }

                    this.FillTaxDetails();
                    this.FillITRDueDate();
                    // The exempt-details handler is called last with null arguments so that its
                    // totals reflect everything loaded above.
                    this.sprOtherExemptDetails_Change(null, null);
                }
                catch (Exception ex)
                {
                    // The error is reported and then logged under the module name; the catch does
                    // not rethrow, so the caller does not see the failure.
                    ProjectData.SetProjectError(ex);
                    ClsError.ReportErrors();
                    string Module = "ITeR - FillFromDataBase";
                    ClsError.LogError(ref Module);
                    ProjectData.ClearProjectError();
                }
            }
        }

        /// <summary>
        /// Reloads the 80C investment grid from the Investment80CCE table and then recomputes its
        /// totals through the grid's change handler.
        /// </summary>
        private void Fill80CCEDetails()
        {
            // Clears any earlier Visual Basic error state before starting.
            ProjectData.ClearProjectError();
            checked
            {
                try
                {
                    DataTable dataTable = new DataTable();
                    string text = "";
                    // The whole grid is cleared first, so rows from an earlier load cannot remain
                    // under the new ones.
                    this.spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                    // Unlike the other queries, this one compares AssesseeNo with a quoted string.
                    TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + SqlEscape(TPITRMod1.strAY.ToString()) + "'";
                    dataTable = Connect.GetTable(TPITRMod1.strsql);
                    short num = 0;
                    int num2 = dataTable.Rows.Count - 1;
                    int i = 0;
                    while (i <= num2)
                    {
                        text = dataTable.Rows[i]["InvestmentDesc"].ToString();
                        // Descriptions that contain "80CCD(1)" or "80CCC" are skipped, so only the
                        // remaining investments reach this grid; num advances only for the rows
                        // that are written.
                        if (!(text.Contains("80CCD(1)") | text.Contains("80CCC")))
                        {
                            // The grid gets one more row whenever the next write would use its
                            // last row, so an empty row always stays at the bottom.
                            if ((int)num >= this.spr80CDetails_Sheet1.RowCount - 1)
                            {
                                spr80CDetails_Sheet1.RowCount = spr80CDetails_Sheet1.RowCount + 1;
                            }
                            // The amount goes into column 0 as a Value and the extra information
                            // goes into column 1 as Text.
                            this.spr80CDetails_Sheet1.Cells[(int)num, 0].Value = dataTable.Rows[i]["InvestmentAmt"].ToString();
                            this.spr80CDetails_Sheet1.Cells[(int)num, 1].Text = dataTable.Rows[i]["InvestmentOthInfo"].ToString();
                            num += 1;
                        }
                        i++;
                    }

                    // The change handler is called with null arguments so the grid's totals are
                    // recalculated from the rows just loaded.
                    this.spr80CDetails_Change(null, null);
                }
                catch (Exception ex)
                {
                    // The error is logged before it is reported, the reverse of the order used in
                    // FillFromDataBase, and then it is cleared without being rethrown.
                    ProjectData.SetProjectError(ex);
                    string Module = "frmITR-1_25 - Fill80CCEDetails()";
                    ClsError.LogError(ref Module);
                    ClsError.ReportErrors();
                    ProjectData.ClearProjectError();
                }
            }
        }

    }    

}

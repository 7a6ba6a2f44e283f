/*
 * Loads one assessee's saved data for the current assessment year into the ITR-2 form. It fills
 * personal and address details, bank accounts, residential status, salary, house property,
 * director and unlisted-share holdings, and income from other sources, then calls the fillers for
 * capital gains, deductions, exemptions, set-offs, TDS and tax. Every read goes through
 * Connect.GetTable, using SQL built from TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and each
 * result is written straight into text boxes, combos and spread sheets. Order matters throughout:
 * the regime flag decides the caps and which deduction schedules run, dtAssesseeInfo feeds both
 * the header and the salary defaults, and totals gathered while reading other-source rows are
 * written out only after every row has been seen. Grids grow one row at a time as data is written,
 * and change handlers are called directly with null or dummy arguments to recompute after bulk
 * filling.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Data;
    using System.Runtime.CompilerServices;

    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
		#region "Private Methods"
		/// <summary>
		/// Runs from top to bottom and returns nothing. It expects blnNewTaxRegime, dtAssesseeInfo,
		/// dtTaxDetails, dtSal_89A and TPITRMod1.dtOption to be loaded before the call. Several
		/// later steps read values that earlier steps in this method write to controls, so sections
		/// cannot be reordered freely; for example, txtDividendOthThan22e must exist before the
		/// dividend quarter split runs.
		/// </summary>
		private void FillFromDataBase_Bank_Sal_HP_OS()
        {
            // i and j are short counters reused by several sections in turn. Depending on the
            // section they serve as loop index or as the next free row of a grid, so each section
            // resets the ones it relies on before use.
            short j, i;
            // lcnt walks the SalaryForm16 rows in the Form16 salary path. In the SalMain path it
            // is the next free row of sprOtherAllowanceDetails. It is reset to 0 before the
            // other-source loop and from then on tracks the next free row of sprOSSI.
            short lcnt;
            // Both dates start at DateTime's default value. If a dividend row's date text does not
            // parse, that row reuses the previous row's date, or this default on the first row.
            // The default is earlier than every quarter boundary, so such a row falls into the
            // first period column.
            DateTime DivDate = default, DivDate22f = default;
            // The two regime combos are set as a pair, so one reads Yes and the other No, matching
            // blnNewTaxRegime.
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

            // For Personal Information - Flat, Premises etc.
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                // Only the first row of dtAssesseeInfo is read; any further rows are ignored.
                // DBNull columns become empty strings through ToString, so missing fields show as
                // blank text instead of raising an error.
                txtFirstName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FirstName"].ToString());
                txtMiddleName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["MiddleName"].ToString());
                txtLastName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["LastName"].ToString());
                cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                // The e-filing password is kept in the strefilingPwd field and is not put on any
                // control here.
                strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
                // The stored DOB text is assigned to the masked box as it stands. The mask decides
                // how it is displayed, and the senior-citizen check below reads the box's text.
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                // Receives the year plus the DOB and residential-status texts just placed on the
                // form, so the two assignments above must run first.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
                if (blnNewTaxRegime)
                {
                    // This runs after CheckSeniorCitizen. Under the new regime, 400000 therefore
                    // replaces anything that call may have stored in the same field.
                    TPITRMod1.dblExemptionSlab = 400000.0d;
                }
                // An HUF always takes its verifying person from the Auth* columns. Other statuses
                // use those columns only when a representative is flagged.
                if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
                {
                    // The HUF verification PAN is AuthPAN, not the HUF's own PAN, which was
                    // already placed in txtPAN.
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                    txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                    txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    // An empty AuthCap defaults to K-Karta; otherwise the stored capacity is used.
                    // IIf evaluates both arms, which makes no difference here because both are
                    // plain strings.
                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    // A stored value of plain Karta is rewritten to K-Karta, so both spellings end
                    // up as the same combo entry.
                    if (Operators.CompareString(cboCapacity.Text, "Karta", false) == 0)
                    {
                        cboCapacity.Text = "K-Karta";
                    }
                    // For HUF the slab is forced to 250000, or 400000 under the new regime. This
                    // overrides any value set earlier in this method or by the senior-citizen
                    // check.
                    TPITRMod1.dblExemptionSlab = 250000.0d;
                    if (blnNewTaxRegime)
                    {
                        TPITRMod1.dblExemptionSlab = 400000.0d;
                    }
                }
                else
                {
                    // RepFlag must be exactly the text True. Any other value, including empty or
                    // lower-case true, takes the else branch and the assessee is shown as the
                    // verifier.
                    if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                    {
                        txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                        txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                        txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    }
                    else
                    {
                        // Without a representative, the verifier's name, father's name and PAN
                        // come from the assessee's own columns.
                        txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString());
                        txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FatherName"].ToString());
                        txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                    }
                    // For statuses other than HUF, the capacity defaults to S-Self when AuthCap is
                    // empty.
                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    // The form date is set to today only on this branch. An HUF return leaves
                    // mskFormDate untouched.
                    mskFormDate.Text = Strings.Format(DateAndTime.Now.Date, "dd/MM/yyyy");
                }
                // An empty or False ResAddressFlag selects the PA-prefixed columns for the main
                // address; any other value selects the RA-prefixed set. The non-short-circuit |
                // evaluates both comparisons every time.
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

                // Mobile 1 & Mobile 2
                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                // E-mail addresses, Aadhaar number and ZIP code pass through TPITRMod1.TrimSpaces.
                // Mobile numbers are copied as stored. These fields come from fixed columns
                // regardless of which address set was chosen above.
                txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                // The second mobile number is taken from RAMobile even when the main address came
                // from the PA columns.
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                txtEmail2.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());
                txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());
                // A country that is blank after trimming falls back to India. When a value is
                // present, the untrimmed stored text is used.
                if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                {
                    cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                }
                else
                {
                    cboCountry.Text = "India";
                }

                // Index 0 is the default for the secondary-address combo. It moves to 1 only when
                // a complete RA address exists.
                cboSecAdd.SelectedIndex = 0;
                // An RA address counts as complete when RAFlat, RAArea, RATown and RAState are all
                // non-empty; RAPremises, RARoad and RAPin may be blank. If it is incomplete, the
                // secondary block is filled from the PA columns, so it always holds one of the two
                // address sets.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RAFlat"].ToString(), "", false) != 0 & Operators.CompareString(dtAssesseeInfo.Rows[0]["RAArea"].ToString(), "", false) != 0 & Operators.CompareString(dtAssesseeInfo.Rows[0]["RATown"].ToString(), "", false) != 0 & Operators.CompareString(dtAssesseeInfo.Rows[0]["RAState"].ToString(), "", false) != 0)
                {
                    txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
                    txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
                    txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
                    txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
                    txtCity1.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
                    txtPIN1.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
                    cboState1.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
                    // The same ZipCode column feeds both the main and the secondary address
                    // blocks.
                    txtZipCode1.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
                    if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                    {
                        cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                    }
                    else
                    {
                        cboCountry1.Text = "India";
                    }
                    // Marks that the secondary block came from the RA columns. The address
                    // comparison further down can still set the combo's text to Yes.
                    cboSecAdd.SelectedIndex = 1;
                }
                else
                {
                    txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
                    txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
                    txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
                    txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
                    txtCity1.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
                    txtPIN1.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
                    cboState1.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
                    txtZipCode1.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
                    if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
                    {
                        cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                    }
                    else
                    {
                        cboCountry1.Text = "India";
                    }
                }

                // Representative name, mobile and e-mail are loaded only when RepFlag is exactly
                // True. Otherwise the combo shows No and those boxes keep their current text.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                {
                    cboRep.Text = "Yes";
                    txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                    txtReprMobile.Text = dtAssesseeInfo.Rows[0]["RepMobNo"].ToString();
                    txtReprEmail.Text = dtAssesseeInfo.Rows[0]["RepEmailID"].ToString();
                }
                else
                {
                    cboRep.Text = "No";
                }
                // Capital market
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString(), "Yes", false) == 0)
                {
                    // Only an exact Yes in FPIApplicable gives Yes. Any other stored value,
                    // including empty, shows No.
                    cboFiiFpiFlag.Text = "Yes";
                }
                else
                {
                    cboFiiFpiFlag.Text = "No";
                }
                // SEBI registration, LEI number and LEI date are copied as stored text whatever
                // the FPI flag says.
                txtsebiRegnNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
                // The due-date combo always starts at its first entry; no stored value chooses it.
                cboITRDueDate.SelectedIndex = 0;
            }

            // For TRP
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                // Each option is found with DataTable.Select on KeyName. The Select runs twice per
                // key, once to test for a match and once to read it, and only the first match's
                // KeyValue is used. The whole block is skipped when dtOption is empty.
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                {
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                {
                    txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                {
                    txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                    // The ERI check box is ticked only when a non-blank intermediary name is
                    // stored. This method never clears it.
                    if (Operators.CompareString(txtIntemediaryName.Text.Trim(), "", false) != 0)
                    {
                        chkERI.Checked = true;
                    }
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                {
                    txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
                }
            }

            // FillBankDetails
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            // Bank is read first and SchBBank second. Rows from both are appended to the same
            // Indian and foreign grids.
            var dt = Connect.GetTable(TPITRMod1.strsql);
            // index is Rows.Count − 1, computed late-bound. An empty table gives −1, so the loop
            // body never runs; the same bound is used by most loops below.
            short index = Conversions.ToShort(Operators.SubtractObject(dt.Rows.Count, 1));
            // Separate next-row counters for the two grids. They keep counting across both bank
            // tables, so SchBBank rows land after the Bank rows.
            short j_Indian = 0, j_Foreign = 0;
            for (i = 0; i <= index; i++)
            {
                // An account is treated as foreign when its SWIFTCode is longer than two
                // characters. Anything shorter, including empty, is treated as an Indian account
                // keyed by IFSCCode.
                if (Strings.Len(dt.Rows[i]["SWIFTCode"].ToString()) > 2)
                {
                    // Adds a row when the next write would use the grid's last row, which keeps
                    // one blank row below the data. Example: with RowCount 3 and j_Foreign 2,
                    // RowCount becomes 4, row 2 is written and row 3 stays blank. Most grids in
                    // this method use the same rule.
                    if (j_Foreign >= sprBankForeign_Sheet1.RowCount - 1)
                        sprBankForeign_Sheet1.RowCount += 1;
                    // The SWIFT code is trimmed before it is written; the bank name and account
                    // number are not.
                    sprBankForeign_Sheet1.Cells[j_Foreign, 0].Text = Strings.Trim(dt.Rows[i]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[j_Foreign, 1].Text = dt.Rows[i]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[j_Foreign, 2].Text = dt.Rows[i]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[j_Foreign, 3].Text = dt.Rows[i]["CountryName"].ToString();
                    j_Foreign = Conversions.ToShort(j_Foreign + 1);
                }
                else
                {
                    if (j_Indian >= sprSchBA_Sheet1.RowCount - 1)
                        sprSchBA_Sheet1.RowCount += 1;
                    sprSchBA_Sheet1.Cells[j_Indian, 0].Text = Strings.Trim(dt.Rows[i]["IFSCCode"].ToString());
                    sprSchBA_Sheet1.Cells[j_Indian, 1].Text = dt.Rows[i]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[j_Indian, 2].Text = dt.Rows[i]["AccountNumber"].ToString();
                    // When the Bank table has exactly one row, that account shows Yes in column 3
                    // whatever its ECS value. With several rows, only those whose ECS is exactly Y
                    // show Yes.
                    if (dt.Rows.Count == 1)
                    {
                        sprSchBA_Sheet1.Cells[j_Indian, 3].Text = "Yes";
                    }
                    else if (Operators.CompareString(dt.Rows[i]["ECS"].ToString(), "Y", false) == 0)
                    {
                        sprSchBA_Sheet1.Cells[j_Indian, 3].Text = "Yes";
                    }
                    else
                    {
                        sprSchBA_Sheet1.Cells[j_Indian, 3].Text = "No";
                    }
                    // Column 4 holds AccountType for Bank rows. SchBBank rows below put
                    // BalanceAmount in this same column.
                    sprSchBA_Sheet1.Cells[j_Indian, 4].Text = dt.Rows[i]["AccountType"].ToString();
                    j_Indian = Conversions.ToShort(j_Indian + 1);
                }
            }
            TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            dt.Clear();
            dt = new DataTable();
            // The result of the second query replaces dt. From here on, index and the loop refer
            // to SchBBank rows.
            dt = Connect.GetTable(TPITRMod1.strsql);
            index = Conversions.ToShort(Operators.SubtractObject(dt.Rows.Count, 1));
            // In this loop both grids are grown before the code decides which one receives the
            // row, so a foreign row can also add a spare row to the Indian grid, and the reverse.
            for (i = 0; i <= index; i++)
            {
                if (j_Indian >= sprSchBA_Sheet1.RowCount - 1)
                    sprSchBA_Sheet1.RowCount += 1;
                if (j_Foreign >= sprBankForeign_Sheet1.RowCount - 1)
                    sprBankForeign_Sheet1.RowCount += 1;
                // Unlike the Bank loop, this loop trims SWIFTCode before testing its length, so a
                // code padded with spaces still counts by its visible characters.
                if (Strings.Len(Strings.Trim(dt.Rows[i]["SWIFTCode"].ToString())) > 2)
                {
                    // Foreign
                    sprBankForeign_Sheet1.Cells[j_Foreign, 0].Text = Strings.Trim(dt.Rows[i]["SWIFTCode"].ToString());
                    sprBankForeign_Sheet1.Cells[j_Foreign, 1].Text = dt.Rows[i]["BankName"].ToString();
                    sprBankForeign_Sheet1.Cells[j_Foreign, 2].Text = dt.Rows[i]["AccountNumber"].ToString();
                    sprBankForeign_Sheet1.Cells[j_Foreign, 3].Text = dt.Rows[i]["CountryName"].ToString();
                    j_Foreign = Conversions.ToShort(j_Foreign + 1);
                }
                else
                {
                    // Indian
                    sprSchBA_Sheet1.Cells[j_Indian, 0].Text = dt.Rows[i]["IFSC"].ToString();
                    sprSchBA_Sheet1.Cells[j_Indian, 1].Text = dt.Rows[i]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[j_Indian, 2].Text = dt.Rows[i]["AccountNumber"].ToString();
                    sprSchBA_Sheet1.Cells[j_Indian, 4].Text = dt.Rows[i]["BalanceAmount"].ToString();
                    // SchBBank accounts always show No in column 3.
                    sprSchBA_Sheet1.Cells[j_Indian, 3].Text = "No";
                    j_Indian = Conversions.ToShort(j_Indian + 1);
                }
            }
            // cboBankFlag becomes Yes only when at least one Indian row was written from either
            // table. Otherwise it keeps whatever text it already had.
            if (j_Indian > 0)
            {
                cboBankFlag.Text = "Yes";
            }
            string strTemp;
            // Sub-residential status and the non-resident jurisdiction fields are loaded for every
            // status except HUF.
            if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
            {
                // Residential status details
                TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    strTemp = dt.Rows[0]["SubResStatus"].ToString();
                    // Two texts map to index 1. Every other value, including empty, maps to index
                    // 0. The ?? "" guard keeps null out of the switch.
                    switch (strTemp ?? "")
                    {
                        case "section 6(1)(a)":
                            {
                                cboSubResident.SelectedIndex = 0;
                                break;
                            }
                        case "section 6(1)(c)":
                            {
                                cboSubResident.SelectedIndex = 1;
                                break;
                            }
                        case "section 6(6)(a)":
                            {
                                cboSubResident.SelectedIndex = 0;
                                break;
                            }
                        case "729 Days section 6(6)(a)":
                            {
                                cboSubResident.SelectedIndex = 1;
                                break;
                            }
                        default:
                            {
                                cboSubResident.SelectedIndex = 0;
                                break;
                            }
                    }

                    // Jurisdiction, TIN, total period and the second TIN are copied as stored text
                    // from the same status row.
                    cboNonResJuri.Text = dt.Rows[0]["Non_Res_Juri"].ToString();
                    txtNonResTIN.Text = dt.Rows[0]["Non_Res_TIN"].ToString();
                    txtNonResPeriod.Text = dt.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
                    txtNonResTIN2.Text = dt.Rows[0]["Non_Res_POI_TIN"].ToString();
                }

                // Covers the case where there is no status row for this year, so the combo never
                // stays unselected for a status other than HUF.
                if (cboSubResident.SelectedIndex == -1)
                {
                    cboSubResident.SelectedIndex = 0;
                }
            }
            dt.Dispose();

            // The same Ass_ResidentStatus row is queried again, this time for every status
            // including HUF, to load the yes/no disclosures and their amounts.
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                // Each yes/no combo and its amount box are copied as stored text. A missing or
                // blank YN value leaves the combo blank, except for the two combos defaulted to No
                // below.
                cboSevenProvo.Text = dt.Rows[0]["SevenProvo139YN"].ToString();
                cboDiposited1Crore.Text = dt.Rows[0]["Deposited1CroreYN"].ToString();
                txtDiposited1Crore.Text = dt.Rows[0]["Deposited1CroreAmt"].ToString();
                cboTravelExpenses.Text = dt.Rows[0]["TravelExpensesYN"].ToString();
                txtTravelExpenses.Text = dt.Rows[0]["TravelExpensesAmt"].ToString();
                cboElectric.Text = dt.Rows[0]["ElectricYN"].ToString();
                txtElectric.Text = dt.Rows[0]["ElectricAmt"].ToString();

                // When this combo reads Yes, the ClauseivSeventhProviso rows for the year are
                // listed. dt is reassigned to that result, so the Dispose further down releases
                // the clause table rather than the status table.
                cboclauseiv7provisio139i.Text = dt.Rows[0]["clauseiv7provisio139i"].ToString();
                if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    TPITRMod1.strsql = "select * from ClauseivSeventhProviso where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                    dt = new DataTable();
                    dt = Connect.GetTable(TPITRMod1.strsql);
                    index = Conversions.ToShort(dt.Rows.Count - 1);
                    for (i = 0; i <= index; i++)
                    {
                        // The loop index doubles as the grid row, so clause rows fill the grid
                        // from row 0 in query order.
                        if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                            sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text = dt.Rows[i]["Nature"].ToString();
                        // The amount is stored through Value as the column's text, not converted
                        // to a number.
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value = dt.Rows[i]["clauseamt"].ToString();
                    }
                }
            }
            else
            {
                // With no status row, cboSevenProvo defaults to No.
                cboSevenProvo.Text = "No";
            }
            if (Operators.CompareString(cboSevenProvo.Text, "", false) == 0)
            {
                cboSevenProvo.Text = "No";
            }
            // A stored empty value is turned into No for both of these combos, so neither stays
            // blank.
            if (Operators.CompareString(cboclauseiv7provisio139i.Text, "", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "No";
            }

            dt.Dispose();
            if (Operators.CompareString(txtAddress1.Text, txtSecAddress1.Text, false) == 0 & Operators.CompareString(txtAddress3.Text, txtSecAddress3.Text, false) == 0 & Operators.CompareString(txtAddress4.Text, txtSecAddress4.Text, false) == 0)
            {
                cboSecAdd.Text = "Yes";
            }

            // Counters are reset before the salary section. In the Form16 path, i, j and sal173Row
            // become the next free rows of the 17(1), 17(2) and 17(3) grids. In the SalMain path,
            // i walks employers, j is the 17(1) row and lcnt the allowance row.
            i = 0;
            j = 0;
            lcnt = 0;
            // sal173Row is a separate counter for the 17(3) grid because i and j are already in
            // use for 17(1) and 17(2).
            short sal173Row = 0;

            // For Salary
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // SalaryForm16 takes priority. Only when it has no rows for the year does the code
            // fall back to SalMain and SalBasicAllowances.
            DataTable dtForm16 = Connect.GetTable(TPITRMod1.strsql);
            if (dtForm16.Rows.Count > 0)
            {
                DataTable dt17 = new DataTable();
                DataRow[] dr;
                // All 17(1), 17(2), 17(3) and 89A detail rows for the year are fetched once and
                // then filtered in memory for each employer.
                TPITRMod1.strsql = "Select * from Sal_17desc where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dt17 = Connect.GetTable(TPITRMod1.strsql);
                // lcnt is both the position of the SalaryForm16 row and the sprSalary row it
                // fills.
                for (index = Conversions.ToShort(dtForm16.Rows.Count - 1), lcnt = 0; lcnt <= index; lcnt++)
                {
                    if (lcnt >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    sprSalary_Sheet1.Cells[lcnt, 0].Text = dtForm16.Rows[lcnt]["EmployerName"].ToString();
                    // TAN and employer address come from EmployerDetails. With no match, columns 1
                    // and 14 to 17 keep whatever they held before.
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId='" + dtForm16.Rows[lcnt]["EmployerId"].ToString() + "'";
                    DataTable dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[lcnt, 1].Text = dt1.Rows[0]["TAN"].ToString();
                        sprSalary_Sheet1.Cells[lcnt, 14].Text = dt1.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[lcnt, 15].Text = dt1.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[lcnt, 16].Text = dt1.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[lcnt, 17].Text = dt1.Rows[0]["PIN"].ToString();
                    }
                    // Column 13 is filled only while it is still blank, turning GOVT. into
                    // Government and otherwise copying EmpCat. Later in this same loop, column 13
                    // is overwritten with EmplomentType, so this value holds only until then.
                    if (Operators.CompareString(sprSalary_Sheet1.Cells[lcnt, 13].Text, "", false) == 0)
                    {
                        if (Operators.CompareString(dtAssesseeInfo.Rows[0]["EmpCat"].ToString(), "GOVT.", false) == 0)
                        {
                            sprSalary_Sheet1.Cells[lcnt, 13].Text = "Government";
                        }
                        else
                        {
                            sprSalary_Sheet1.Cells[lcnt, 13].Text = dtAssesseeInfo.Rows[0]["EmpCat"].ToString();
                        }
                    }
                    // Detail rows are matched on EmployerId equal to lcnt + 1, so the nth
                    // SalaryForm16 row, in query order, takes the rows whose EmployerId is n.
                    // Example: lcnt 1 selects EmployerId=2.
                    dr = dt17.Select("SalType='17(1)' and  EmployerId=" + (lcnt + 1).ToString());
                    for (int ix = 0, loopTo = dr.Length - 1; ix <= loopTo; ix++)
                    {
                        var dr1 = dr[ix];
                        // i is shared by all employers, so the 17(1) grid lists every employer's
                        // items one after another. Each row is tagged in column 0 with its 1-based
                        // employer number.
                        if (i >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[i, 0].Text = Conversions.ToString(lcnt + 1);
                        sprsal171_Sheet1.Cells[i, 1].Text = dr1["AllowDesc"].ToString();
                        // If the cell's text is empty after AllowDesc is assigned, or its value is
                        // OTH, the cell is set to OTH and the original description goes to column
                        // 3. OrObject and CompareObjectEqual are late-bound forms of this OR.
                        if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareString(sprsal171_Sheet1.Cells[i, 1].Text, "", false) == 0, Operators.CompareObjectEqual(sprsal171_Sheet1.Cells[i, 1].Value, "OTH", false))))
                        {
                            sprsal171_Sheet1.Cells[i, 1].Value = "OTH";
                            sprsal171_Sheet1.Cells[i, 3].Text = dr1["AllowDesc"].ToString();
                        }
                        // The amount is copied as text straight from AllowAmount, without Val,
                        // unlike the summary columns in sprSalary.
                        sprsal171_Sheet1.Cells[i, 2].Text = dr1["AllowAmount"].ToString();
                        i = Conversions.ToShort(i + 1);
                    }
                    // Columns 2, 4, 6, 8, 10 and 11 are filled through Conversion.Val, which stops
                    // at the first character it cannot read, so blank text becomes 0.
                    sprSalary_Sheet1.Cells[lcnt, 2].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["SalaryProvision"].ToString()));
                    dr = dt17.Select("SalType='17(2)' and  EmployerId=" + (lcnt + 1).ToString());
                    for (int ix = 0, loopTo1 = dr.Length - 1; ix <= loopTo1; ix++)
                    {
                        var dr2 = dr[ix];
                        if (j >= sprSal172_Sheet1.RowCount - 1)
                            sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[j, 0].Text = Conversions.ToString(lcnt + 1);
                        sprSal172_Sheet1.Cells[j, 1].Text = dr2["AllowDesc"].ToString();
                        // For 17(2), the OTH fallback applies only when the cell reads back empty
                        // although AllowDesc itself is not empty. A cell that shows the
                        // description is left as it is.
                        if (Operators.CompareString(sprSal172_Sheet1.Cells[j, 1].Text, "", false) == 0 & Operators.CompareString(dr2["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal172_Sheet1.Cells[j, 1].Value = "OTH";
                            sprSal172_Sheet1.Cells[j, 3].Text = dr2["AllowDesc"].ToString();
                        }
                        sprSal172_Sheet1.Cells[j, 2].Text = dr2["AllowAmount"].ToString();
                        j = Conversions.ToShort(j + 1);
                    }
                    sprSalary_Sheet1.Cells[lcnt, 4].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["ValuePerk"].ToString()));
                    dr = dt17.Select("SalType='17(3)' and  EmployerId=" + (lcnt + 1).ToString());
                    for (int ix = 0, loopTo2 = dr.Length - 1; ix <= loopTo2; ix++)
                    {
                        var dr3 = dr[ix];
                        // Grows the 17(3) grid on its own counter, with the same one-spare-row
                        // rule as the other grids.
                        if (sal173Row >= sprSal173_Sheet1.RowCount - 1)
                            sprSal173_Sheet1.RowCount += 1;
                        sprSal173_Sheet1.Cells[sal173Row, 0].Text = Conversions.ToString(lcnt + 1);
                        sprSal173_Sheet1.Cells[sal173Row, 1].Text = dr3["AllowDesc"].ToString();
                        if (Operators.CompareString(sprSal173_Sheet1.Cells[sal173Row, 1].Text, "", false) == 0 & Operators.CompareString(dr3["AllowDesc"].ToString(), "", false) != 0)
                        {
                            sprSal173_Sheet1.Cells[sal173Row, 1].Value = "OTH";
                            sprSal173_Sheet1.Cells[sal173Row, 3].Text = dr3["AllowDesc"].ToString();
                        }
                        sprSal173_Sheet1.Cells[sal173Row, 2].Text = dr3["AllowAmount"].ToString();
                        sal173Row = Conversions.ToShort(sal173Row + 1);
                    }
                    // Profit in lieu and the three 89A columns are read for this employer and
                    // written as numbers.
                    sprSalary_Sheet1.Cells[lcnt, 6].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["ProfitLieo"].ToString()));
                    sprSalary_Sheet1.Cells[lcnt, 8].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["IncomeNotified89A"].ToString()));
                    sprSalary_Sheet1.Cells[lcnt, 10].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["IncomeNotifiedOther89A"].ToString()));
                    sprSalary_Sheet1.Cells[lcnt, 11].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["Relief89AClaimed"].ToString()));
                    // 89A country rows are added only when this employer's column 8 amount is
                    // positive. Each matching 89A detail row becomes one dtSal_89A row, keyed by
                    // assessee, year and 1-based employer number.
                    if (Conversion.Val(sprSalary_Sheet1.Cells[lcnt, 8].Value) > 0d)
                    {
                        dr = dt17.Select("SalType='89A' and  EmployerId=" + (lcnt + 1).ToString());
                        for (int ix = 0, loopTo3 = dr.Length - 1; ix <= loopTo3; ix++)
                        {
                            var dr4 = dr[ix];
                            DataRow dr2;
                            dr2 = dtSal_89A.NewRow();
                            dr2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr2["AY"] = TPITRMod1.strAY;
                            // Every 89A row gets the Tag of row 0, column 8 as its description,
                            // not a value from the detail row.
                            dr2["Description"] = sprSalary_Sheet1.Cells[0, 8].Tag;
                            dr2["Col1"] = lcnt + 1;
                            // Col2 is derived from the detail's AllowDesc through
                            // clsITRItems.Get89ACountry. Col3 keeps the amount as text.
                            dr2["Col2"] = clsITRItems.Get89ACountry(dr4["AllowDesc"].ToString());
                            dr2["Col3"] = dr4["AllowAmount"].ToString();
                            dtSal_89A.Rows.Add(dr2);
                        }
                    }
                    // EmplomentType from SalaryForm16 is written last for column 13, replacing the
                    // EmpCat default set earlier in the loop.
                    sprSalary_Sheet1.Cells[lcnt, 13].Text = dtForm16.Rows[lcnt]["EmplomentType"].ToString();
                    // Only the first SalaryForm16 row supplies txtSal16ia, read from its Relief89
                    // column. Professional tax and entertainment allowance, by contrast, are
                    // summed across all employers just below.
                    if (lcnt == 0)
                    {
                        txtSal16ia.Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[lcnt]["Relief89"].ToString()));
                    }

                    // Standard Deduction
                    if (blnNewTaxRegime)
                    {
                        // Caps txtSal16ia at 75000 under the new regime and at 50000 otherwise.
                        // The tests are strictly greater than 75001 and 50001. Example: 80000
                        // becomes 75000 under the new regime, or 50000 under the old one.
                        if (Conversion.Val(txtSal16ia.Text) > 75001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else if (Conversion.Val(txtSal16ia.Text) > 50001d)
                    {
                        txtSal16ia.Text = Conversions.ToString(50000);
                    }
                    // Professional Tax
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtForm16.Rows[lcnt]["ProfTax"].ToString()));
                    // Entertaionment Allowance
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtForm16.Rows[lcnt]["EntertainmentAllow"].ToString()));
                }
                // Salary Schedule - Other Allowance - Section 10
                TPITRMod1.strsql = "Select * FROM SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                // dtForm16 is reused for SalAllow10 rows. i restarts as the next free row of
                // sprOtherAllowanceDetails while j walks the source rows.
                dtForm16.Clear();
                dtForm16 = Connect.GetTable(TPITRMod1.strsql);
                i = 0;
                if (dtForm16.Rows.Count > 0)
                {
                    index = Conversions.ToShort(dtForm16.Rows.Count - 1);
                    for (j = 0; j <= index; j++)
                    {
                        if (i >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        // Descriptions starting with Sec go into column 0 as they are, with column
                        // 2 blank. The exact 89A relief text is totalled into a box and produces
                        // no row. Anything else becomes an OTH row with its description in column
                        // 2. i advances only when a row is written.
                        if (dtForm16.Rows[j]["AllowDesc"].ToString().StartsWith("Sec"))
                        {
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 0].Text = dtForm16.Rows[j]["AllowDesc"].ToString();
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 2].Text = "";
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value = Conversion.Val(dtForm16.Rows[j]["AllowAmount"].ToString());
                            i = Conversions.ToShort(i + 1);
                        }
                        else if (Operators.CompareString(dtForm16.Rows[j]["AllowDesc"].ToString(), "Income claimed for relief from taxation u/s 89A", false) == 0)
                        {
                            // Several relief rows add up in txtIncreliefus89A. This branch leaves
                            // i unchanged, but the grid may still have grown by one row above.
                            txtIncreliefus89A.Text = Conversions.ToString(Conversion.Val(txtIncreliefus89A.Text) + Conversion.Val(dtForm16.Rows[j]["AllowAmount"].ToString()));
                        }
                        else
                        {
                            // OTH goes into column 0 through Value, the free-text description into
                            // column 2 and the numeric amount into column 1.
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 0].Value = "OTH";
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 2].Text = dtForm16.Rows[j]["AllowDesc"].ToString();
                            sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value = Conversion.Val(dtForm16.Rows[j]["AllowAmount"].ToString());
                            i = Conversions.ToShort(i + 1);
                        }
                    }
                }
                // Invoked directly with null sender and arguments once all allowance rows are in
                // place.
                sprOtherAllowanceDetails_Change(null, null);
            }
            else
            {
                // Fallback path: SalBasicAllowances holds the pay items for each employer and
                // SalMain holds one summary row per employer, both ordered by employer number.
                TPITRMod1.strsql = "Select * from SalBasicAllowances where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmployerId";
                DataTable dtBasicAndAllo = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmoloyerNo";
                dtForm16 = new DataTable();
                dtForm16 = Connect.GetTable(TPITRMod1.strsql);
                j = 0;
                // Here i walks the SalMain rows and matching sprSalary rows, j is the next free
                // 17(1) row and lcnt the next free other-allowance row.
                for (index = Conversions.ToShort(dtForm16.Rows.Count - 1), i = 0; i <= index; i++)
                {
                    // Running total, per employer, of the exempt amounts written as item rows. It
                    // is compared with AllowanceExempt once the items are listed.
                    double dblOtherAllo = 0;
                    if (i >= sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    // StandardDed is accumulated across employers and re-capped after each one.
                    // Example: two employers with 50000 each give 100000, which ends as 50000
                    // under the old regime and 75000 under the new.
                    txtSal16ia.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(dtForm16.Rows[i]["StandardDed"].ToString()));
                    if (blnNewTaxRegime)
                    {
                        if (Conversion.Val(txtSal16ia.Text) > 75001d)
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else if (Conversion.Val(txtSal16ia.Text) > 50001d)
                    {
                        txtSal16ia.Text = Conversions.ToString(50000);
                    }
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtForm16.Rows[i]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtForm16.Rows[i]["EntAllowances"].ToString()));
                    // Private,Government
                    sprSalary_Sheet1.Cells[i, 13].Text = dtForm16.Rows[i]["EmpType"].ToString();

                    // For EmployerDetails
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId =" + dtForm16.Rows[i]["EmployerId"].ToString() + "";
                    // SalMain's EmployerId is looked up in EmployerDetails, unquoted. With no
                    // match, the name, TAN and address columns of this row stay as they were.
                    var dtEmp = Connect.GetTable(TPITRMod1.strsql);
                    if (dtEmp.Rows.Count > 0)
                    {
                        sprSalary_Sheet1.Cells[i, 0].Text = dtEmp.Rows[0]["EmpName"].ToString();

                        // Employer TAN No
                        sprSalary_Sheet1.Cells[i, 1].Text = dtEmp.Rows[0]["TAN"].ToString();

                        // Employer Address, City, State pin
                        sprSalary_Sheet1.Cells[i, 14].Text = dtEmp.Rows[0]["EmpAddress"].ToString();
                        sprSalary_Sheet1.Cells[i, 15].Text = dtEmp.Rows[0]["EmpCity"].ToString();
                        sprSalary_Sheet1.Cells[i, 16].Text = dtEmp.Rows[0]["EmpState"].ToString();
                        sprSalary_Sheet1.Cells[i, 17].Text = dtEmp.Rows[0]["PIN"].ToString();
                    }
                    dtEmp.Dispose();
                    // A new clsList2019 per employer is used only to turn each SalDetails value
                    // into the item text shown in column 1.
                    var clsSalList = new clsList2019();
                    // Items are matched on EmployerId equal to SalMain's EmoloyerNo. Column 0 of
                    // each 17(1) row holds that EmployerId.
                    DataRow[] dr = dtBasicAndAllo.Select("EmployerId=" + dtForm16.Rows[i]["EmoloyerNo"].ToString());
                    double Tot = 0d;
                    foreach (DataRow dr1 in dr)
                    {
                        if (j >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[j, 0].Text = dr1["EmployerId"].ToString();
                        sprsal171_Sheet1.Cells[j, 1].Text = clsSalList.SalatyItem(dr1["SalDetails"].ToString());
                        sprsal171_Sheet1.Cells[j, 2].Text = dr1["SalTotal"].ToString();
                        // When the translated item is Others or Other Allowance, the raw
                        // SalDetails text is kept in column 3 as the description.
                        if (Operators.CompareString(sprsal171_Sheet1.Cells[j, 1].Text, "Others", false) == 0 | Operators.CompareString(sprsal171_Sheet1.Cells[j, 1].Text, "Other Allowance", false) == 0)
                        {
                            sprsal171_Sheet1.Cells[j, 3].Text = dr1["SalDetails"].ToString();
                        }
                        // Tot sums this employer's SalTotal values so the listed items can be
                        // reconciled against BasicAndAllo.
                        Tot += Conversion.Val(dr1["SalTotal"].ToString());
                        j = Conversions.ToShort(j + 1);

                        // Any item with a non-zero Exempt amount also becomes an OTH row in the
                        // other-allowance grid, described by its raw SalDetails, and is added to
                        // dblOtherAllo.
                        if (Conversion.Val(dr1["Exempt"].ToString()) != 0d)
                        {
                            if (lcnt >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                                sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                            sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 0].Value = "OTH";
                            sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 2].Text = dr1["SalDetails"].ToString();
                            sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 1].Value = Conversion.Val(dr1["Exempt"].ToString());
                            dblOtherAllo += Conversion.Val(dr1["Exempt"].ToString());
                            lcnt = Conversions.ToShort(lcnt + 1);
                        }
                    }

                    // Standard Basic & Other Allowance not exist
                    if (Tot != Conversion.Val(dtForm16.Rows[i]["BasicAndAllo"].ToString()))
                    {
                        // When the listed items do not add up to BasicAndAllo, one extra 17(1) row
                        // carries the difference with no item text. Example: BasicAndAllo 500000
                        // with items totalling 420000 adds a row of 80000. A negative difference
                        // is written the same way.
                        if (j >= sprsal171_Sheet1.RowCount - 1)
                            sprsal171_Sheet1.RowCount += 1;
                        sprsal171_Sheet1.Cells[j, 0].Text = dtForm16.Rows[i]["EmoloyerNo"].ToString();
                        sprsal171_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[i]["BasicAndAllo"].ToString()) - Tot);
                        j = Conversions.ToShort(j + 1);
                    }
                    // Any gap between the itemised exempt amounts and AllowanceExempt is added as
                    // an OTH row labelled Other Allowance. Example: AllowanceExempt 30000 with
                    // 12000 itemised adds 18000.
                    if (dblOtherAllo != Conversion.Val(dtForm16.Rows[i]["AllowanceExempt"].ToString()))
                    {
                        if (lcnt >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 0].Value = "OTH";
                        sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 2].Text = "Other Allowance";
                        sprOtherAllowanceDetails_Sheet1.Cells[lcnt, 1].Value = Conversion.Val(dtForm16.Rows[i]["AllowanceExempt"].ToString()) - dblOtherAllo;
                        lcnt = Conversions.ToShort(lcnt + 1);
                    }
                    // The 17(1), 17(2) and allowance change handlers are invoked with null
                    // arguments after each employer is filled, before the next SalMain row is
                    // read.
                    sprsal171_Change(null, null);
                    // A non-zero Perquisite adds one row to the 17(2) grid. Employer number,
                    // Others, the amount and Other Allowance are then written into row 0.
                    if (Conversion.Val(dtForm16.Rows[i]["Perquisite"].ToString()) != 0d)
                    {
                        sprSal172_Sheet1.RowCount += 1;
                        sprSal172_Sheet1.Cells[0, 0].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[i]["EmoloyerNo"].ToString()));
                        sprSal172_Sheet1.Cells[0, 1].Text = "Others";
                        sprSal172_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtForm16.Rows[i]["Perquisite"].ToString()));
                        sprSal172_Sheet1.Cells[0, 3].Text = "Other Allowance";
                    }
                    sprsal172_Change(null, null);
                    sprOtherAllowanceDetails_Change(null, null);
                }
            }
            // Once either salary path has finished, the salary grid's change handler is raised
            // once with a new dummy sender and a ChangeEventArgs for row 0, column 0 of sprSalary.
            sprSalary_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0));

            // Fill House Property
            TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
            // ClearRange starts at column 1, so column 0 of the house-property grid is kept while
            // every property column is blanked before reloading.
            sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, true);
            DataTable dt3 = Connect.GetTable(TPITRMod1.strsql);
            if (dt3.Rows.Count > 0)
            {
                index = Conversions.ToShort(dt3.Rows.Count - 1);
                // Each HPStandard row j fills grid column j + 1, in SrNo order. When that column
                // does not exist yet, HPAdvanceNext is called before anything is written to it.
                for (j = 0; j < index + 1; j++)
                {
                    string letoutper = "";
                    if (j + 1 >= sprHouseProperty_Sheet1.ColumnCount)
                    {
                        HPAdvanceNext();
                    }

                    double annualletoutvalue = 0d;
                    sprHouseProperty_Sheet1.Cells[0, j + 1].Text = dt3.Rows[j]["Address"].ToString();
                    sprHouseProperty_Sheet1.Cells[1, j + 1].Text = dt3.Rows[j]["City"].ToString();
                    sprHouseProperty_Sheet1.Cells[2, j + 1].Text = dt3.Rows[j]["State"].ToString();
                    sprHouseProperty_Sheet1.Cells[3, j + 1].Text = dt3.Rows[j]["Pin"].ToString();
                    // A blank country is shown as INDIA-91.
                    if (Operators.CompareString(dt3.Rows[j]["CountryName"].ToString(), "", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[20, j + 1].Text = "INDIA-91";
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[20, j + 1].Text = dt3.Rows[j]["CountryName"].ToString();
                    }
                    sprHouseProperty_Sheet1.Cells[21, j + 1].Text = dt3.Rows[j]["ZipCode"].ToString();
                    if (Operators.CompareString(dt3.Rows[j]["PropertyOwner"].ToString(), "", false) != 0)
                    {
                        sprHouseProperty_Sheet1.Cells[22, j + 1].Text = dt3.Rows[j]["PropertyOwner"].ToString();
                    }
                    else
                    {
                        // A blank owner is stored as SE through Value; otherwise the stored owner
                        // text is used.
                        sprHouseProperty_Sheet1.Cells[22, j + 1].Value = "SE";
                    }
                    // DBNull in IsPropertyCoOwned becomes false; otherwise the stored value is
                    // copied into row 4.
                    sprHouseProperty_Sheet1.Cells[4, j + 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dt3.Rows[j]["IsPropertyCoOwned"])), false, RuntimeHelpers.GetObjectValue(dt3.Rows[j]["IsPropertyCoOwned"])));

                    // The share is stored as text such as 50%. The percent sign is stripped and
                    // the number divided by 100, so 50% becomes 0.5 in row 5.
                    string strTempper = dt3.Rows[j]["YourPercentage"].ToString();
                    strTempper = strTempper.Replace("%", "").Trim();
                    sprHouseProperty_Sheet1.Cells[5, j + 1].Value = Conversion.Val(strTempper) / 100d;

                    // When row 4 holds False or shows no text, the share is forced to 1, which is
                    // 100 percent on the same scale.
                    if (Conversions.ToBoolean(checked(Operators.OrObject(Operators.CompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, j + 1].Value, "False", false), Operators.CompareString(sprHouseProperty_Sheet1.Cells[4, j + 1].Text, "", false) == 0))))
                    {
                        sprHouseProperty_Sheet1.Cells[5, j + 1].Value = 1;
                    }

                    // Let out takes precedence. A positive PercentLetOut marks the property Let
                    // Out and keeps that value in letoutper. Otherwise a positive PercentSO
                    // chooses between Deemed let out and Self-Occupied from the DeemedTobeLetout
                    // text. With neither, row 6 stays blank.
                    if (Conversion.Val(dt3.Rows[j]["PercentLetOut"].ToString()) > 0d)
                    {
                        sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Let Out";
                        letoutper = Conversions.ToString(Conversion.Val(dt3.Rows[j]["PercentLetOut"].ToString()));
                    }
                    else if (Conversion.Val(dt3.Rows[j]["PercentSO"].ToString()) > 0d)
                    {
                        if (Operators.CompareString(dt3.Rows[j]["DeemedTobeLetout"].ToString(), "Deemed to be let out", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Deemed let out";
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Self-Occupied";
                        }
                    }
                    // Row 9 starts as the rent received and is raised to the annual lettable value
                    // when that value is higher.
                    sprHouseProperty_Sheet1.Cells[9, j + 1].Value = Conversion.Val(dt3.Rows[j]["RentReceived"].ToString());
                    annualletoutvalue = Conversion.Val(dt3.Rows[j]["AnnualLatableValue"].ToString());
                    if (annualletoutvalue > Conversion.Val(sprHouseProperty_Sheet1.Cells[9, j + 1].Value))
                    {
                        // The lettable value is multiplied by letoutper as stored, or by 1 when
                        // letoutper is empty or zero. Example: rent 100000 and AnnualLatableValue
                        // 120000 with no let-out value gives 120000 × 1, which is larger, so row 9
                        // becomes 120000.
                        annualletoutvalue = Conversions.ToDouble(Operators.MultiplyObject(annualletoutvalue, Interaction.IIf(Conversion.Val(letoutper) == 0d, 1, Conversion.Val(letoutper))));
                        if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, j + 1].Value) < annualletoutvalue)
                        {
                            sprHouseProperty_Sheet1.Cells[9, j + 1].Value = annualletoutvalue;
                        }
                    }
                    sprHouseProperty_Sheet1.Cells[10, j + 1].Value = Conversion.Val(dt3.Rows[j]["UnRealizedRent"].ToString());
                    // Municipal tax gets the same multiplier and is rounded through a late-bound
                    // call to Math.Round, whose overload is picked at run time from the boxed
                    // product.
                    sprHouseProperty_Sheet1.Cells[11, j + 1].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(Conversion.Val(dt3.Rows[j]["MunicipalTax"].ToString()), Interaction.IIf(Conversion.Val(letoutper) == 0d, 1, Conversion.Val(letoutper))) }, null, null, null));
                    sprHouseProperty_Sheet1.Cells[16, j + 1].Value = Conversion.Val(dt3.Rows[j]["TotalDeduction"].ToString());
                    // Under the new regime, a Self-Occupied property's total deduction in row 16
                    // is zeroed, replacing the stored TotalDeduction.
                    if (blnNewTaxRegime & Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, j + 1].Text, "Self-Occupied", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[16, j + 1].Value = 0;
                    }
                    sprHouseProperty_Sheet1.Cells[18, j + 1].Value = Conversion.Val(dt3.Rows[j]["ArrearsRent"].ToString());
                    // HPCalculation runs for this property's column as soon as its inputs are
                    // written, before the next property is read.
                    HPCalculation(Conversions.ToShort(j + 1));
                }
                // After every property column is filled, the grid's change handler is raised with
                // a dummy sender and arguments pointing at row 0, column 1.
                sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
            }

            // Only co-owner rows tied to a property (HPNo > 0) are loaded, in property order.
            TPITRMod1.strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' and HPNo>0 order by HPNO";
            dt3.Clear();
            dt3 = Connect.GetTable(TPITRMod1.strsql);
            // The co-owner grid is cleared from column 0. It grows only when j reaches RowCount,
            // so no spare row is kept.
            sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, true);
            j = 0;
            index = Conversions.ToShort(dt3.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                if (j >= sprITR2CoOwnerProp_Sheet1.RowCount)
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = dt3.Rows[i]["HPNo"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = dt3.Rows[i]["NameOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = dt3.Rows[i]["PANOfCowner"].ToString();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = dt3.Rows[i]["AadharOfCowner"].ToString();
                // The share text has % removed and is shown as a plain number, so 25% appears as
                // 25 here, unlike the 0.25 fraction in the property grid.
                string strTempher = dt3.Rows[i]["SharePercent"].ToString();
                strTempher = strTempher.Replace("%", "").Trim();
                sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(strTempher));
                j = Conversions.ToShort(j + 1);
            }

            // Tenant rows are written only when the name or PAN is non-empty. j counts rows
            // written while the grid grows by the source index i, so the grid can end with more
            // rows than tenants.
            TPITRMod1.strsql = "select * from HPTenantDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' order by HPNO";
            dt3.Clear();
            dt3 = Connect.GetTable(TPITRMod1.strsql);
            sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, true);
            j = 0;
            index = Conversions.ToShort(dt3.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                if (i >= sprTenantDetails_Sheet1.RowCount)
                    sprTenantDetails_Sheet1.RowCount += 1;
                if (Operators.CompareString(dt3.Rows[i]["NameOfTenant"].ToString(), "", false) != 0 | Operators.CompareString(dt3.Rows[i]["PANOfTenant"].ToString(), "", false) != 0)
                {
                    sprTenantDetails_Sheet1.Cells[j, 0].Text = dt3.Rows[i]["HPNo"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 1].Text = dt3.Rows[i]["NameOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 2].Text = dt3.Rows[i]["PANOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 3].Text = dt3.Rows[i]["AadharOfTenant"].ToString();
                    sprTenantDetails_Sheet1.Cells[j, 4].Text = dt3.Rows[i]["TANOfTenant"].ToString();
                    j = Conversions.ToShort(j + 1);
                }
            }
            // Interest on borrowed capital is filled after the property, co-owner and tenant grids
            // are loaded.
            FillHPInterestonBorrowedcapital();

            // Director rows are copied in RowID order into a grid that this method does not clear
            // first.
            TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            DataTable dtDir = new DataTable();
            dtDir = Connect.GetTable(TPITRMod1.strsql);
            index = Conversions.ToShort(dtDir.Rows.Count - 1);
            for (j = 0; j <= index; j++)
            {
                if (j >= sprDirector_Sheet1.RowCount - 1)
                    sprDirector_Sheet1.RowCount += 1;
                sprDirector_Sheet1.Cells[j, 0].Text = dtDir.Rows[j]["DirName"].ToString();
                sprDirector_Sheet1.Cells[j, 1].Text = dtDir.Rows[j]["ComType"].ToString();
                sprDirector_Sheet1.Cells[j, 2].Text = dtDir.Rows[j]["DirPAN"].ToString();
                sprDirector_Sheet1.Cells[j, 3].Text = dtDir.Rows[j]["ShareType"].ToString();
                sprDirector_Sheet1.Cells[j, 4].Text = dtDir.Rows[j]["DirDIN"].ToString();
            }
            // cboDirector becomes Yes when the grid has any non-empty row.
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                cboDirector.Text = "Yes";
            }

            TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            DataTable dtUnList = new DataTable();
            dtUnList = Connect.GetTable(TPITRMod1.strsql);
            index = Conversions.ToShort(dtUnList.Rows.Count - 1);
            for (j = 0; j <= index; j++)
            {
                if (j >= sprUnlisted_Sheet1.RowCount - 1)
                    sprUnlisted_Sheet1.RowCount += 1;
                sprUnlisted_Sheet1.Cells[j, 0].Text = dtUnList.Rows[j]["ComName"].ToString();
                sprUnlisted_Sheet1.Cells[j, 1].Text = dtUnList.Rows[j]["ComType"].ToString();
                sprUnlisted_Sheet1.Cells[j, 2].Text = dtUnList.Rows[j]["ComPAN"].ToString();
                // Share counts, costs, dates and prices are written through Value as the column
                // text, with no numeric conversion.
                sprUnlisted_Sheet1.Cells[j, 3].Value = dtUnList.Rows[j]["OP_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[j, 4].Value = dtUnList.Rows[j]["OP_CostAqu"].ToString();
                sprUnlisted_Sheet1.Cells[j, 5].Value = dtUnList.Rows[j]["Acq_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[j, 6].Value = dtUnList.Rows[j]["Acq_Date"].ToString();
                sprUnlisted_Sheet1.Cells[j, 7].Value = dtUnList.Rows[j]["Acq_FVPS"].ToString();
                sprUnlisted_Sheet1.Cells[j, 8].Value = dtUnList.Rows[j]["Acq_IssuePriceShare"].ToString();
                sprUnlisted_Sheet1.Cells[j, 9].Value = dtUnList.Rows[j]["Acq_PurchasePrice"].ToString();
                sprUnlisted_Sheet1.Cells[j, 10].Value = dtUnList.Rows[j]["ST_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[j, 11].Value = dtUnList.Rows[j]["ST_SalesPrice"].ToString();
                sprUnlisted_Sheet1.Cells[j, 12].Value = dtUnList.Rows[j]["CB_Shares"].ToString();
                sprUnlisted_Sheet1.Cells[j, 13].Value = dtUnList.Rows[j]["CB_Acquisition"].ToString();
            }
            // cboUnlisted becomes Yes when the unlisted-share grid has any non-empty row.
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                cboUnlisted.Text = "Yes";
            }
            // Both flags default to No only when both are still empty. If one of them is Yes, the
            // other keeps whatever text it had.
            if (Operators.CompareString(cboUnlisted.Text, "", false) == 0 & Operators.CompareString(cboDirector.Text, "", false) == 0)
            {
                cboUnlisted.Text = "No";
                cboDirector.Text = "No";
            }

            // Fill Other Sources from OthIncome Tables
            dblDTAAInc = 0.0d;
            // The two DTAA totals are form fields reset here. The 115A1AA, 115AD1I, 115AC1B and
            // 115ACA1A dividend accumulators used below are also fields but are not reset in this
            // method; dblDividendIncome115A1ai is a local that starts at 0.
            dblDTAATax = 0.0d;
            double dblDividendIncome115A1ai = 0.0d;
            double otherbankinterest = 0.0d;
            // OSOSH, OSOSBB and OSOS5BBF collect income for special-rate rows and otherincthan the
            // royalty income. otherinterest gathers expenses from most categories and is written
            // to txtExpensesSec57 at the end.
            double OSOSH = 0d, OSOSBB = 0d, OSOS5BBF = 0d, otherincthan = 0.0d, otherinterest = 0.0d;
            // dblDividend_A16 sums the assessee's own dividend rows and the DTAA dividends.
            double dblDividend_A16 = 0d;
            string StrUCase;
            // Only six columns are read. MinorNo separates the assessee's own income (0) from
            // clubbed income (1); rows with any other MinorNo are skipped.
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,MinorNo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            DataTable dtloc = Connect.GetTable(TPITRMod1.strsql);
            lcnt = 0;
            index = Conversions.ToShort(dtloc.Rows.Count - 1);
            // dblDividend sums dividends from MinorNo 1 rows only.
            double dblDividend = 0;
            // j is the next free row of sprOSOther for free-text income lines.
            j = 0;
            for (i = 0; i <= index; i++)
            {
                // The category switch compares the upper-cased source text with exact literals, so
                // stored descriptions must match them except for letter case.
                StrUCase = Strings.UCase(dtloc.Rows[i]["strOthIncomeSource"].ToString());
                // Only rows whose MinorNo is exactly 0 reach the category switch.
                if (Operators.CompareString(dtloc.Rows[i]["MinorNo"].ToString(), "0", false) == 0)
                {
                    // detailInfo is the row's extra info text. Several branches use it as a
                    // sub-category or to skip rows marked EXEMPT.
                    var detailInfo = dtloc.Rows[i]["OthIncOthInfo"].ToString();

                    // The other-income grid is grown for every own-income row, including rows that
                    // end up in a text box, so spare rows can build up.
                    if (j >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    switch (StrUCase)
                    {
                        // The provident-fund interest lines go to four separate boxes, by section
                        // and proviso, summed across rows and with no expenses added.
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(11)":
                            {
                                txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(11)":
                            {
                                txtIntrstSec10XISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(12)":
                            {
                                txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(12)":
                            {
                                txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        // Both royalty variants are pooled into otherincthan. That total is later
                        // written as one 5A1bA row in the special-income grid.
                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]":
                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]":
                            {
                                otherincthan = otherincthan + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                break;
                            }

                        // Ordinary dividends are only totalled here. txtDividendOthThan22e is
                        // written after the clubbed dividends are known.
                        case "OTHER DIVIDEND":
                        case "DIVIDEND":
                        case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                            {
                                dblDividend_A16 = dblDividend_A16 + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        // 2(22)(e) dividends go to their own box, and their expenses join
                        // otherinterest.
                        case "DIVIDEND INCOME U/S 2(22)(E)":
                            {
                                txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "DIVIDEND INCOME U/S 2(22)(F)":
                            {
                                txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        // One OthIncome row of this category loads every OS_SPI row for the year
                        // into sprOS2. Each row's IncType decides the code in column 1 and which
                        // box or accrual cell also receives the amount.
                        case "INCOME CHARGEABLE TO SPECIAL RATES IN INDIA AS PER DTAA":
                            {
                                // Income Chargeable To Special Rates In India As Per DTAA
                                TPITRMod1.strsql = "select * from OS_SPI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                                var dtOSDTAA = Connect.GetTable(TPITRMod1.strsql);
                                // The upper bound is computed late-bound through SubtractObject.
                                // With no OS_SPI rows it is −1 and nothing is written.
                                for (int ix = 0, loopTo = Conversions.ToInteger(Operators.SubtractObject(dtOSDTAA.Rows.Count, 1)); ix <= loopTo; ix++)
                                {
                                    if (ix >= sprOS2_Sheet1.RowCount - 1)
                                        sprOS2_Sheet1.RowCount += 1;
                                    sprOS2_Sheet1.Cells[ix, 0].Text = Conversions.ToString(Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                    dblDTAAInc += Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString());
                                    dblDTAATax += Conversion.Val(dtOSDTAA.Rows[ix]["TotTax"].ToString());
                                    sprOS2_Sheet1.Cells[ix, 2].Text = dtOSDTAA.Rows[ix]["OS_CountryName"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 3].Text = dtOSDTAA.Rows[ix]["OS_CountryCode"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 4].Text = dtOSDTAA.Rows[ix]["OS_Article"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 5].Text = dtOSDTAA.Rows[ix]["RateperTreaty"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 6].Text = dtOSDTAA.Rows[ix]["TRCobtained"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 7].Text = dtOSDTAA.Rows[ix]["SecITAct"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 8].Text = dtOSDTAA.Rows[ix]["RateITAct"].ToString();
                                    sprOS2_Sheet1.Cells[ix, 9].Text = dtOSDTAA.Rows[ix]["AppRate"].ToString();
                                    switch (dtOSDTAA.Rows[ix]["IncType"].ToString())
                                    {
                                        // DTAA dividends are added to dblDividend_A16 and also to
                                        // accrual row 8, column 5.
                                        case "Dividend":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "1ai";
                                                dblDividend_A16 += Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString());
                                                // The cell is added to through late-bound AddObject
                                                // on its current Value, so repeated rows accumulate.
                                                sprOSAccruDtls_Sheet1.Cells[8, 5].Value = Operators.AddObject(sprOSAccruDtls_Sheet1.Cells[8, 5].Value, Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Interest":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "1b";
                                                // DTAA interest and rent add to the same boxes that
                                                // ordinary interest and rent rows use.
                                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Rent Income":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "1c";
                                                txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Income of the nature referred to in section 56(2)(x)":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "1d";
                                                break;
                                            }

                                        case "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "2ai";
                                                txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Any other income chargeable at special rate":
                                            {
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "2d";
                                                break;
                                            }

                                        // Pass-through DTAA income is added to
                                        // txtOS_SI_PassIncome. A PTI_5A1ai row is then appended to
                                        // sprOSPTISI holding the box's running total.
                                        case "Pass through income":
                                            {
                                                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(dtOSDTAA.Rows[ix]["OSIncome"].ToString()));
                                                sprOS2_Sheet1.Cells[ix, 1].Text = "2e";
                                                sprOSPTISI_Sheet1.RowCount += 1;
                                                // The target row equals NonEmptyRowCount: 0 when the
                                                // grid is empty, otherwise one past the last
                                                // non-empty row. Example: NonEmptyRowCount 2 gives
                                                // row 2.
                                                var lastRowIndex = (short)(sprOSPTISI_Sheet1.NonEmptyRowCount - 1);
                                                if (lastRowIndex < 0)
                                                {
                                                    lastRowIndex = 0;
                                                }
                                                else
                                                {
                                                    lastRowIndex = (short)(lastRowIndex + 1);
                                                }
                                                sprOSPTISI_Sheet1.Cells[lastRowIndex, 0].Value = "PTI_5A1ai";
                                                sprOSPTISI_Sheet1.Cells[lastRowIndex, 1].Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text));
                                                break;
                                            }
                                    }
                                    // Set on every OS_SPI row to the OthIncome of the current
                                    // OthIncome row, so the cell holds that single amount.
                                    // spros2_Change is then invoked with null arguments for each
                                    // OS_SPI row.
                                    sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                    spros2_Change(null, null);
                                }
                                break;
                            }

                        // PPF interest, and gold monetisation interest below, are recognised but
                        // write nothing and add no expenses. Without these cases they would fall
                        // into the default branch, where an INTEREST description is added to other
                        // interest.
                        case "PPF INTEREST":
                            {
                                break;
                            }

                        // Race-horse receipts and their section 57 deductions go to a separate
                        // pair of boxes, both summed.
                        case "INCOME FROM OWNING RACE HORSES":
                            {
                                txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString()));
                                break;
                            }

                        // Section 59 rows use txtOSDed58RaceHor when the info text names race
                        // horses, and txtOSDed59 otherwise.
                        case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                            {
                                if (Operators.CompareString(detailInfo, "From Owning or Maintaining Race Horses", false) == 0)
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed59.Text = Conversions.ToString(Conversion.Val(txtOSDed59.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                }
                                break;
                            }

                        case "DEDUCTION NOT ALLOWABLE U/S 58":
                            {
                                if (Operators.CompareString(detailInfo, "From Owning or Maintaining Race Horses", false) == 0)
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed58.Text = Conversions.ToString(Conversion.Val(txtOSDed58.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                }
                                // Only the section 58 case adds its expenses to otherinterest; the
                                // section 59 case does not.
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INCOME FROM PATENT U/S 115BBF":
                            {
                                // Patent income is pooled into OSOS5BBF and written as one 5BBF
                                // special-income row after the loop.
                                OSOS5BBF = OSOS5BBF + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        // The 57(iia) deduction is the untaxed part of the pension. Example:
                        // OthIncome 30000 with OthIncTaxable 15000 adds 30000 to txtFamilyPension
                        // and 15000 to txtDeductionUs57iia.
                        case "FAMILY PENSION":
                            {
                                txtFamilyPension.Text = Conversions.ToString(Conversion.Val(txtFamilyPension.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                txtDeductionUs57iia.Text = Conversions.ToString(Conversion.Val(txtDeductionUs57iia.Text) + (Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()) - Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString())));
                                break;
                            }

                        case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                        case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                            {
                                // The breakdown is read only when the row's income is positive.
                                // Amounts are summed per AssetType in SQL and assigned, not added,
                                // to the boxes. Any AssetType not listed, including empty, goes to
                                // the inadequate-consideration immovable box.
                                if (Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()) > 0d)
                                {
                                    TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'" + "group by AssetType";
                                    var dtImmovable = Connect.GetTable(TPITRMod1.strsql);
                                    for (int ix = 0, loopTo1 = dtImmovable.Rows.Count - 1; ix <= loopTo1; ix++)
                                    {
                                        string strAssetType = dtImmovable.Rows[ix]["AssetType"].ToString();
                                        switch (strAssetType)
                                        {
                                            case "Money":
                                                {
                                                    txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtImmovable.Rows[ix]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "ImmovableWithoutConsideration":
                                                {
                                                    txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtImmovable.Rows[ix]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthWithoutConsideration":
                                                {
                                                    txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtImmovable.Rows[ix]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthInadequateConsideration":
                                                {
                                                    txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtImmovable.Rows[ix]["Difference"].ToString()));
                                                    break;
                                                }

                                            default:
                                                {
                                                    txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtImmovable.Rows[ix]["Difference"].ToString()));
                                                    break;
                                                }
                                        }
                                    }
                                    dtImmovable.Dispose();
                                }
                                // Expenses of both 56(2)(x) categories join otherinterest even
                                // when the income is not positive.
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INVESTMENT INCOME U/S 115E(A)":
                            {
                                // 115E investment income is pooled into OSOSH and later written as
                                // one 5Ea row.
                                OSOSH = OSOSH + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "BANK SAVING A/C INTEREST":
                            {
                                // Savings interest is summed gross. The savings interest clubbed
                                // from minors is added to this same box after the minor rows are
                                // read.
                                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        // An OthIncOthInfo of exactly True sends the taxable post-office interest
                        // to term deposits; anything else sends it to savings. Only the taxable
                        // part is added to either box.
                        case "POST OFFICE INTEREST":
                            {
                                if (Operators.CompareString(dtloc.Rows[i]["OthIncOthInfo"].ToString(), "True", false) != 0)
                                {
                                    txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                    otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                }
                                else
                                {
                                    txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                    otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                }
                                if (Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()) != Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()))
                                {
                                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                                    // When taxable and gross differ, the gap is listed as an ISI
                                    // exemption under 10(15). Example: income 5000 with taxable
                                    // 1500 gives an exempt row of 3500. The row goes at
                                    // NonEmptyRowCount, the same append rule as pass-through rows.
                                    var lastRowIndex = (short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
                                    if (lastRowIndex < 0)
                                    {
                                        lastRowIndex = 0;
                                    }
                                    else
                                    {
                                        lastRowIndex = (short)(lastRowIndex + 1);
                                    }
                                    sprOtherExemptDetails_Sheet1.Cells[lastRowIndex, 0].Value = "ISI";
                                    sprOtherExemptDetails_Sheet1.Cells[lastRowIndex, 1].Value = "10(15)";
                                    sprOtherExemptDetails_Sheet1.Cells[lastRowIndex, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()) - Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                }
                                break;
                            }

                        case "INTEREST ON GOLD MONETISATION SCHEME U/S [10(15)(VI)]":
                            {
                                break;
                            }

                        // The four fixed-deposit and co-operative interest labels all add to
                        // txtOSTermDeposit, gross.
                        case "INTEREST FROM COOPERATIVE SOCIETY":
                        case "INTEREST ON FIXED DEPOSITES":
                        case "INTEREST ON FIXED(TERM) DEPOSITES":
                        case "BANK FDR INTEREST":
                            {
                                txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INTEREST ON IT REFUND":
                            {
                                // Income-tax refund interest has its own box, and its expenses
                                // join otherinterest.
                                txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                            {
                                // Carbon-credit income is pooled into OSOSBB and later written as
                                // one 5BBG row.
                                OSOSBB = OSOSBB + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        // Compensation interest adds only the taxable part to other interest and
                        // adds no expenses.
                        case "INTEREST ON COMPENSATION OR ENHANCED COMPENSATION U/S 56(2)(VIII)":
                            {
                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                break;
                            }

                        // Deemed income is split by the info text into the 68, 69, 69A, 69B, 69C
                        // and 69D boxes. Each box is overwritten with the row's taxable amount.
                        // Info text that matches none of them writes nothing, but its expenses are
                        // still added.
                        case "DEEMED INCOME U/S 115BBE":
                            {
                                switch (detailInfo ?? "")
                                {
                                    case "Cash credits u/s 68":
                                        {
                                            txtOS68.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained investments u/s 69":
                                        {
                                            txtOS69.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained money etc. u/s 69A":
                                        {
                                            txtOS69A.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Undisclosed investments etc. u/s 69B":
                                        {
                                            txtOS69B.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained expenditurte etc. u/s 69C":
                                        {
                                            txtOS69C.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Amount borrowed or repaid on hundi u/s 69D":
                                        {
                                            txtOS69D.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()));
                                            break;
                                        }
                                }
                                otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                            {
                                // Pass-through income is skipped when its info text contains
                                // EXEMPT in any letter case.
                                if (!Strings.UCase(detailInfo).Contains("EXEMPT"))
                                {
                                    txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                }
                                break;
                            }

                        // The notified-country 89A row loads every Retirementbenefit89A row for
                        // the year into sprOS89A, one grid row per source row.
                        case "RETIREMENT BENEFIT IN A NOTIFIED COUNTRY U/S 89A":
                            {
                                TPITRMod1.strsql = "select * from Retirementbenefit89A  where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                                var dtrb89A = Connect.GetTable(TPITRMod1.strsql);
                                for (int ix = 0, loopTo2 = Conversions.ToInteger(Operators.SubtractObject(dtrb89A.Rows.Count, 1)); ix <= loopTo2; ix++)
                                {
                                    if (ix >= sprOS89A_Sheet1.RowCount - 1)
                                        sprOS89A_Sheet1.RowCount += 1;
                                    sprOS89A_Sheet1.Cells[ix, 0].Text = dtrb89A.Rows[ix]["IncDesc"].ToString();
                                    sprOS89A_Sheet1.Cells[ix, 1].Text = dtrb89A.Rows[ix]["IncAmount"].ToString();
                                }
                                // The change handler runs before txtOSNotified89A is copied into
                                // accrual row 9, column 5, so the cell takes whatever the box
                                // holds after the handler.
                                sprOS89A_Change(null, null);
                                sprOSAccruDtls_Sheet1.Cells[9, 5].Value = Conversion.Val(txtOSNotified89A.Text);
                                dtrb89A.Dispose();
                                break;
                            }

                        case "RETIREMENT BENEFIT IN A OTHER THAN NOTIFIED COUNTRY U/S 89A":
                            {
                                // The other-country 89A box is overwritten, not added to, so only
                                // the last such row counts.
                                txtOSOthNotified89A.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        case "INCOME TAXABLE DURING THE PREVIOUS YEAR ON WHICH RELIEF U/S 89A WAS CLAIMED IN ANY EARLIER PREVIOUS YEAR":
                            {
                                // Income on which 89A relief was claimed earlier is summed into
                                // its own box.
                                txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        // Each non-resident dividend category adds to its own accumulator and
                        // writes the amount into one period column of the accrual grid, chosen by
                        // OthIncOthInfo: Up to 15/6 is column 1, through to From 16/3 to 31/3 in
                        // column 5.
                        case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                            {
                                // Dividend Income Of Non-Residents.
                                dblDividendIncome115A1ai += Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                // Cells are assigned, not added, so two rows for the same period
                                // leave only the later amount. Period text that matches no case
                                // writes no cell but still counts in the accumulator.
                                string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                switch (strDesc ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                                break;
                            }

                        // Same pattern on accrual row 4, added to the dblDividendIncome115A1AA
                        // field.
                        case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                            {
                                dblDividendIncome115A1AA += Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                switch (strDesc ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                                break;
                            }

                        // Same pattern on accrual row 7, added to the dblDividendIncome115AD1I
                        // field.
                        case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                            {
                                dblDividendIncome115AD1I += Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                switch (strDesc ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                                break;
                            }

                        // Same pattern on accrual row 5, added to the dblDividendIncome115AC1B
                        // field.
                        case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                            {
                                dblDividendIncome115AC1B += Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                switch (strDesc ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                                break;
                            }

                        // Same pattern on accrual row 6, added to the dblDividendIncome115ACA1A
                        // field.
                        case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                            {
                                dblDividendIncome115ACA1A += Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                switch (strDesc ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                            break;
                                        }
                                }
                                break;
                            }

                        // Receipts under 56(2)(xii), and 56(2)(xiii) below, are summed into their
                        // own boxes with no expenses.
                        case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
                            {
                                txtSec562XII.Text = Conversions.ToString(Conversion.Val(txtSec562XII.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        case "ANY SUM RECEIVED,INCLUDING THE AMOUNT ALLOCATED BY WAY OF BONUS,AT ANY TIME DURING A PREVIOUS YEAR,UNDER A LIFE INSURANCE POLICY REFERRED TO IN SECTION 56(2)(XIII)":
                            {
                                txtSec562XIII.Text = Conversions.ToString(Conversion.Val(txtSec562XIII.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                break;
                            }

                        default:
                            {
                                // Unlisted categories are filtered first: SUKANYA SAMRIDHI
                                // interest, member-of-parliament allowances and anything whose
                                // info mentions EXEMPT are ignored. The rest are sorted by keyword
                                // in a fixed order, INTEREST, then RENT, then the exact
                                // online-games text, then WINNINGS, so a description containing
                                // INTEREST never reaches the later tests.
                                if (!StrUCase.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !StrUCase.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") && !Strings.UCase(detailInfo).Contains("EXEMPT"))
                                {
                                    if (StrUCase.Contains("INTEREST"))
                                    {
                                        txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                        otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                    else if (StrUCase.Contains("RENT"))
                                    {
                                        // Rent rows add OthIncome and OthIncExpenses through
                                        // late-bound AddObject on the raw column values rather
                                        // than through Val.
                                        txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtRentalIncome.Text), dtloc.Rows[i]["OthIncome"]));
                                        otherinterest = Conversions.ToDouble(Operators.AddObject(otherinterest, dtloc.Rows[i]["OthIncExpenses"]));
                                    }
                                    else if (Operators.CompareString(StrUCase, "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ", false) == 0)
                                    {
                                        // The online-games test must come before the generic
                                        // WINNINGS test because its text also contains WINNINGS.
                                        // Its period amount goes to accrual row 1.
                                        txtWinningonlinegame.Text = Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                        string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                        switch (strDesc ?? "")
                                        {
                                            case "Up to 15/6":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/6 to 15/9":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/9 to 15/12":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/12 to 15/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/3 to 31/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }
                                        }
                                    }
                                    else if (StrUCase.Contains("WINNINGS"))
                                    {
                                        // Other winnings are added to the lotteries box, and their
                                        // period amount goes to accrual row 0, assigned rather
                                        // than added.
                                        txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtWinningFromLotteries.Text), dtloc.Rows[i]["OthIncome"]));
                                        string strDesc = dtloc.Rows[i]["OthIncOthInfo"].ToString();
                                        switch (strDesc ?? "")
                                        {
                                            case "Up to 15/6":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/6 to 15/9":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/9 to 15/12":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/12 to 15/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }

                                            case "From 16/3 to 31/3":
                                                {
                                                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString()));
                                                    break;
                                                }
                                        }
                                    }
                                    else if (Conversion.Val(dtloc.Rows[i]["OthIncTaxable"].ToString()) != 0 & !Strings.UCase(detailInfo).Contains("EXEMPT"))
                                    {
                                        // Anything else with a non-zero taxable amount becomes a
                                        // free-text row in sprOSOther. Descriptions longer than 50
                                        // characters are cut to their first 49. Example: a
                                        // 60-character description keeps 49 characters, while a
                                        // 50-character one is kept whole.
                                        if (Strings.Len(StrUCase) > 50)
                                        {
                                            sprOSOther_Sheet1.Cells[j, 0].Text = StrUCase.Substring(0, 49);
                                        }
                                        else
                                        {
                                            sprOSOther_Sheet1.Cells[j, 0].Text = StrUCase;
                                        }
                                        // Column 1 gets the gross OthIncome, not the taxable
                                        // amount used to admit the row.
                                        sprOSOther_Sheet1.Cells[j, 1].Value = Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                                        j = Conversions.ToShort(j + 1);
                                        otherinterest = otherinterest + Conversion.Val(dtloc.Rows[i]["OthIncExpenses"].ToString());
                                    }
                                }

                                break;
                            }
                    }
                }
                else if (Operators.CompareString(dtloc.Rows[i]["MinorNo"].ToString(), "1", false) == 0 && Operators.CompareString(StrUCase, "OTHER DIVIDEND", false) == 0 | Operators.CompareString(StrUCase, "DIVIDEND", false) == 0 | Operators.CompareString(StrUCase, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0)
                {
                    // For clubbed rows, only the three dividend categories count. && binds more
                    // loosely than |, so the test reads MinorNo is 1 and any one of the three
                    // names matches.
                    dblDividend = dblDividend + Conversion.Val(dtloc.Rows[i]["OthIncome"].ToString());
                }
            }
            // After the loop, each special-rate dividend total becomes one sprOSSI row with its
            // code, using lcnt as the next free row. This first test accepts any non-zero amount;
            // the tests that follow accept only positive ones.
            if (dblDividendIncome115A1ai != 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                // The code goes in column 0 and the amount in column 1, both through Value.
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5A1ai";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = dblDividendIncome115A1ai;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (dblDividendIncome115A1AA > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5A1aA";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = dblDividendIncome115A1AA;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (dblDividendIncome115AC1B > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5AC1abD";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = dblDividendIncome115AC1B;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (dblDividendIncome115ACA1A > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5ACA1a";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = dblDividendIncome115ACA1A;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (dblDividendIncome115AD1I > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5AD1iDiv";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = dblDividendIncome115AD1I;
                lcnt = Conversions.ToShort(lcnt + 1);
            }

            // Common Expenses
            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtloc = new DataTable();
            dtloc = Connect.GetTable(TPITRMod1.strsql);
            StrUCase = "";

            // Common expenses are routed by exact description. Depreciation is summed, the 89A
            // relief amount overwrites its box, Dividend u/s 57(i) fills both interest-expense
            // boxes, and every other description is added to otherinterest.
            index = Conversions.ToShort(dtloc.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                var expenseDescription = dtloc.Rows[i]["ExpenseDescription"];
                if (Operators.ConditionalCompareObjectEqual(expenseDescription, "Depreciation", false))
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dtloc.Rows[i]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(expenseDescription, "Income claimed for relief from taxation u/s 89A", false))
                {
                    // Overwritten, not added, so with several relief rows only the last one
                    // counts.
                    txtIncreliefus89AOS.Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(expenseDescription, "Dividend u/s 57(i)", false))
                {
                    // Both boxes get the same amount; later rows replace earlier ones.
                    txtUsrIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(dtloc.Rows[i]["Amount"])));
                    txtIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(dtloc.Rows[i]["Amount"])));
                }
                else
                {
                    // Every other description joins otherinterest before it is written to
                    // txtExpensesSec57.
                    otherinterest = otherinterest + Conversion.Val(RuntimeHelpers.GetObjectValue(dtloc.Rows[i]["Amount"]));
                }
            }
            // Clubbed minor income rows fill sprMinorIncome from row 0, and spouse rows follow.
            TPITRMod1.strsql = "Select * From OthPersonIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
            dtloc = new DataTable();
            dtloc = Connect.GetTable(TPITRMod1.strsql);
            // ODet starts at the number of non-empty exempt rows, so new exemption rows follow
            // those already added, such as the ISI rows.
            int ODet = sprOtherExemptDetails_Sheet1.NonEmptyRowCount;
            otherbankinterest = 0d;
            j = 0;
            index = Conversions.ToShort(dtloc.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                // OtherExemptionDetails
                if (ODet >= sprOtherExemptDetails_Sheet1.RowCount)
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                // The minor grid and the exempt grid grow only when their counters reach RowCount,
                // so neither keeps a spare row.
                if (j >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[j, 0].Text = dtloc.Rows[i]["MinorName"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 1].Text = dtloc.Rows[i]["MinorPAN"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 2].Text = TPITRMod1.TrimSpaces(dtloc.Rows[i]["MinorAadhar"].ToString());
                sprMinorIncome_Sheet1.Cells[j, 3].Text = dtloc.Rows[i]["Relation"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 4].Value = Conversion.Val(dtloc.Rows[i]["Income"].ToString());
                // Every clubbed row is tagged OS in column 5.
                sprMinorIncome_Sheet1.Cells[j, 5].Value = "OS";
                // Only under the old regime, each minor's income is reduced by up to 1500 and the
                // amount taken off is listed as an SRSC 10(32) exemption. Example: 4000 shows as
                // 2500 with a 1500 exemption row; 1000 shows as 0 with a 1000 exemption row.
                if (!blnNewTaxRegime)
                {
                    if (Conversion.Val(sprMinorIncome_Sheet1.Cells[j, 4].Value) > 1500d)
                    {
                        sprMinorIncome_Sheet1.Cells[j, 4].Value = Conversion.Val(sprMinorIncome_Sheet1.Cells[j, 4].Value) - 1500d;
                        otherbankinterest = otherbankinterest + Conversion.Val(dtloc.Rows[i]["BankSavingInt80TTA"].ToString());

                        sprOtherExemptDetails_Sheet1.Cells[ODet, 0].Value = "SRSC";
                        sprOtherExemptDetails_Sheet1.Cells[ODet, 1].Value = "10(32)";
                        sprOtherExemptDetails_Sheet1.Cells[ODet, 2].Text = Conversions.ToString(1500);
                        ODet = ODet + 1;
                    }
                    else
                    {
                        sprMinorIncome_Sheet1.Cells[j, 4].Value = 0;
                        sprOtherExemptDetails_Sheet1.Cells[ODet, 0].Value = "SRSC";
                        sprOtherExemptDetails_Sheet1.Cells[ODet, 1].Value = "10(32)";
                        // In this smaller-income case BankSavingInt80TTA is not collected into
                        // otherbankinterest; only the above-1500 case adds it.
                        sprOtherExemptDetails_Sheet1.Cells[ODet, 2].Text = Conversions.ToString(Conversion.Val(dtloc.Rows[i]["Income"].ToString()));
                        ODet = ODet + 1;
                    }
                }
                j = Conversions.ToShort(j + 1);
            }
            // Spouse income rows are appended after the minors, continuing j, and are shown as
            // stored with no exemption applied.
            TPITRMod1.strsql = "select * from SpouseDtls where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtloc = new DataTable();
            dtloc = Connect.GetTable(TPITRMod1.strsql);
            index = Conversions.ToShort(dtloc.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                if (j >= sprMinorIncome_Sheet1.RowCount)
                    sprMinorIncome_Sheet1.RowCount += 1;
                sprMinorIncome_Sheet1.Cells[j, 0].Text = dtloc.Rows[i]["SpouseName"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 1].Text = dtloc.Rows[i]["SpousePAN"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 2].Text = TPITRMod1.TrimSpaces(dtloc.Rows[i]["SpouseAadhar"].ToString());
                sprMinorIncome_Sheet1.Cells[j, 3].Text = dtloc.Rows[i]["SpouseRelation"].ToString();
                sprMinorIncome_Sheet1.Cells[j, 4].Value = Conversion.Val(dtloc.Rows[i]["SpouseAmt"].ToString());
                sprMinorIncome_Sheet1.Cells[j, 5].Value = "OS";
                j = Conversions.ToShort(j + 1);
            }
            // With a tax-details row, the collected minor savings interest is added to
            // txtOSbnksaving. What remains of ClubbingIncome after removing that interest and the
            // minors' dividends is shown as a Minor Income row. Example: ClubbingIncome 10000,
            // interest 2000 and dividends 3000 give 5000.
            if (dtTaxDetails.Rows.Count > 0)
            {
                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + otherbankinterest);
                if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - otherbankinterest - dblDividend != 0d)
                {
                    // The row goes at NonEmptyRowCount, after any free-text rows written in the
                    // category loop.
                    j = Conversions.ToShort(sprOSOther_Sheet1.NonEmptyRowCount);
                    if (j >= sprOSOther_Sheet1.RowCount)
                        sprOSOther_Sheet1.RowCount += 1;
                    sprOSOther_Sheet1.Cells[j, 0].Text = "Minor Income";
                    if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - otherbankinterest - dblDividend > 0d)
                    {
                        sprOSOther_Sheet1.Cells[j, 1].Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - otherbankinterest - dblDividend);
                    }
                    else if (Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - otherbankinterest - dblDividend < 0d & dblDividend > 0d)
                    {
                        // When the remainder is negative and minor dividends exist, dblDividend
                        // becomes ClubbingIncome minus otherbankinterest. Example: 10000 − 2000
                        // with dividends of 12000 leaves dblDividend at 8000, and the Minor Income
                        // row gets no amount.
                        dblDividend = dblDividend + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - otherbankinterest - dblDividend;
                    }
                    else
                    {
                        // In the remaining case, a negative remainder with no minor dividends, the
                        // row shows 0.
                        sprOSOther_Sheet1.Cells[j, 1].Text = Conversions.ToString(0);
                    }
                }
            }
            // Own and clubbed dividends are combined here, so this box must be written after both
            // the category loop and the clubbing adjustment.
            txtDividendOthThan22e.Text = Conversions.ToString(dblDividend_A16 + dblDividend);
            // Royalty, 115E, carbon-credit and patent totals follow the dividend rows in sprOSSI.
            // Royalty is written when non-zero; the other three only when positive.
            if (otherincthan != 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5A1bA";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = otherincthan;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (OSOSH > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5Ea";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = OSOSH;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (OSOSBB > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5BBG";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = OSOSBB;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            if (OSOS5BBF > 0d)
            {
                if (lcnt >= sprOSSI_Sheet1.RowCount - 1)
                    sprOSSI_Sheet1.RowCount += 1;
                sprOSSI_Sheet1.Cells[lcnt, 0].Value = "5BBF";
                sprOSSI_Sheet1.Cells[lcnt, 1].Value = OSOS5BBF;
                lcnt = Conversions.ToShort(lcnt + 1);
            }
            // All expenses gathered from categories and common expenses are written once. The two
            // change handlers then run with null arguments.
            txtExpensesSec57.Text = Conversions.ToString(otherinterest);
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);

            // Fill dividend
            if (Conversion.Val(txtDividendOthThan22e.Text) > 0d)
            {
                // The quarterly split of ordinary dividends runs only when the combined dividend
                // box is positive. It reads the DIV10(34) detail rows in RowNo order.
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' And DivDesc='DIV10(34)' order by RowNo";
                dtloc = new DataTable();
                dtloc = Connect.GetTable(TPITRMod1.strsql);
                index = Conversions.ToShort(dtloc.Rows.Count - 1);
                for (i = 0; i <= index; i++)
                {
                    // A row whose date text does not parse keeps DivDate from the previous row.
                    if (Information.IsDate(dtloc.Rows[i]["DividentDate"].ToString()))
                    {
                        // The parsed date is formatted as dd/MM/yyyy and parsed again with
                        // DateValue, which drops any time part.
                        DivDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtloc.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    var checkDate = DivDate;
                    // Period bounds are 16/06, 16/09 and 16/12 of the year in strFY's first four
                    // characters, then 16/03 and 31/03 of the following year. Each amount is added
                    // to row 2 in the first period its date falls before, and a later date is not
                    // added anywhere. Example: a date in August of the starting year lands in
                    // column 2.
                    if (DateTime.Compare(checkDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                }
                // dblDividend_A16 now holds the same own-plus-clubbed total that was written to
                // txtDividendOthThan22e.
                dblDividend_A16 = dblDividend_A16 + dblDividend;
                // Walks row 1 of the accrual grid from column 5 back to column 1. Each positive
                // cell keeps its value while the remaining total exceeds it; the cell that uses up
                // the total is trimmed, and later or non-positive cells are zeroed. Example: total
                // 1000 with 300 in column 5 and 900 in column 4 leaves 300, sets 700, then zeroes
                // columns 3 to 1.
                i = 5;
                do
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, i].Value)) > 0d & dblDividend_A16 > 0d)
                    {
                        if (dblDividend_A16 > Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, i].Value)))
                        {
                            dblDividend_A16 -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, i].Value));
                        }
                        else
                        {
                            sprOSAccruDtls_Sheet1.Cells[1, i].Value = dblDividend_A16;
                            dblDividend_A16 = 0.0d;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls_Sheet1.Cells[1, i].Value = 0;
                    }
                    // Counts down from 5; the do-while stops after column 1 has been handled.
                    i = Conversions.ToShort( unchecked(i - 1));
                }
                while (i >= 1);
            }
            // 2(22)(f) dividends get the same date split into row 10, read from DIVUS2(22)F rows.
            // No trimming pass follows.
            if (Conversion.Val(txtDividend22f.Text) > 0d)
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'And DivDesc='DIVUS2(22)F' order by RowNo";
                dtloc = new DataTable();
                dtloc = Connect.GetTable(TPITRMod1.strsql);
                index = Conversions.ToShort(dtloc.Rows.Count - 1);
                for (i = 0; i <= index; i++)
                {
                    if (Information.IsDate(dtloc.Rows[i]["DividentDate"].ToString()))
                    {
                        DivDate22f = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtloc.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    // DivDate22f is separate, so an unparsable date here falls back to the
                    // previous 2(22)(f) row and never to a DIV10(34) date.
                    var checkDate = DivDate22f;
                    if (DateTime.Compare(checkDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 1].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 2].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 3].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) < 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 4].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(checkDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1d).ToString())) <= 0)
                    {
                        sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[10, 5].Value)) + Conversion.Val(dtloc.Rows[i]["DividentInc"].ToString()));
                    }
                }
            }
            // Only the last table held in dtloc is disposed here.
            dtloc.Dispose();
            // The remaining schedules are filled in a fixed order. Capital-gain totals and the
            // set-off handler run before txtTotalCG is read from cell 7,9, and deductions, exempt
            // income and loss set-off follow.
            HRACalculation();
            FillScheduleCG();
            CalculateTotalCG();
            sprCGSetOffLOsses_Change(null, null);
            // Reads the set-off grid after its change handler has run, turning a blank cell into
            // 0.
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value)));
            FillDeductionDetails();
            FillExemptIncome();
            FillScheduleCYLA_BFLA_CFL();

            // CG Quartly Break Up
            TPITRMod1.strsql = "Select STCG20,STCG30,STCG,LTCG125,VDA from CGInstallmentBreakup where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' order by InstallmentNo";
            DataTable dtInst = new DataTable();
            dtInst = Connect.GetTable(TPITRMod1.strsql);
            // Installment rows are copied into columns 1 to 5 of sprSetOffCY in InstallmentNo
            // order. Inst starts at 1 and the loop stops once it reaches 6, so any rows beyond
            // five are ignored.
            var Inst = (short)1;
            index = Conversions.ToShort(dtInst.Rows.Count - 1);
            for (i = 0; i <= index; i++)
            {
                if (Inst >= 6)
                {
                    break;
                }
                // Negative values are shown as 0. Only rows 0, 1, 2, 4 and 6 are filled from the
                // five columns read.
                sprSetOffCY_Sheet1.Cells[0, Inst].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dtInst.Rows[i]["STCG20"].ToString()) < 0d, 0, Conversion.Val(dtInst.Rows[i]["STCG20"].ToString())));
                sprSetOffCY_Sheet1.Cells[1, Inst].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dtInst.Rows[i]["STCG30"].ToString()) < 0d, 0, Conversion.Val(dtInst.Rows[i]["STCG30"].ToString())));
                sprSetOffCY_Sheet1.Cells[2, Inst].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dtInst.Rows[i]["STCG"].ToString()) < 0d, 0, Conversion.Val(dtInst.Rows[i]["STCG"].ToString())));
                sprSetOffCY_Sheet1.Cells[4, Inst].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dtInst.Rows[i]["LTCG125"].ToString()) < 0d, 0, Conversion.Val(dtInst.Rows[i]["LTCG125"].ToString())));
                sprSetOffCY_Sheet1.Cells[6, Inst].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dtInst.Rows[i]["VDA"].ToString()) < 0d, 0, Conversion.Val(dtInst.Rows[i]["VDA"].ToString())));
                Inst = Conversions.ToShort(Inst + 1);
            }
            // FillCGQuartlyBreakUp is then called for six argument pairs, from (2,0) to (7,5).
            FillCGQuartlyBreakUp(2, 0);
            FillCGQuartlyBreakUp(3, 1);
            FillCGQuartlyBreakUp(4, 2);
            FillCGQuartlyBreakUp(5, 3);
            FillCGQuartlyBreakUp(6, 4);
            FillCGQuartlyBreakUp(7, 5);
            dtInst.Dispose();

            // The special-income schedule comes next. Donations, 80CCE and the 80E group are
            // filled only under the old regime; 80GGC, 80DD and 80U are filled under both.
            FillScheduleSI();
            if (!blnNewTaxRegime)
            {
                FillDonations();
                Fill80CCEDetails();
                FillDeduction80E_80EE_80EEA_80EEB_Details();
            }
            FillDeduction80GGC_80DD_80U();

            // Fill TDS Schedule - Salary,IT,OS,Capital gain,Intersepratory
            FillScheduleTDS();

            // Fill ALT_MAT & ALT_MATC
            FillAMT_AMTC();

            // Tax details are filled after every income, TDS and AMT step above and before the
            // disclosure and refund schedules.
            FillTaxDetails();

            // Fill Other Schedule - Disclosure and Refund
            FillOtherSchedule();

            // The foreign-asset flag is read as a single value through Getsqlvalue and shown as
            // text in cboYNOutsideIndia.
            TPITRMod1.strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            cboYNOutsideIndia.Text = Conversions.ToString(Connect.Getsqlvalue(TPITRMod1.strsql));
        }
        #endregion

    }
}

/*
 * Loads one assessee's saved data for the chosen assessment year into this form's controls and
 * grids. FillFromDataBase first reads the tax-regime declarations from three tables. It then
 * copies identity, address, representative and verification fields from the form's dtAssesseeInfo
 * table and the TRP details from TPITRMod1.dtOption. Next it spreads bank, partner or AOP member,
 * and unlisted-share rows across several spreadsheet grids, and finally calls a fixed chain of
 * Fill methods for the remaining schedules. Every query is keyed by TPITRMod1.intAssesseeNo, and
 * most also by TPITRMod1.strAY, so both must be set before it runs.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Reads only the first row of each single-record table and grows grids one row at a time
        /// as rows arrive. When a table has no row, its controls keep their earlier text, except
        /// the two 115BAC/115BAE combos, which fall back to No.
        /// </summary>
        private void FillFromDataBase()
        {
            // j and k are write cursors for two grids at once. In the bank section j indexes
            // domestic rows and k foreign rows; they are then reset and reused for member rows (k)
            // and changed-member rows (j). Being short, each increment is cast back.
            short j = 0, k = 0;
            if (blnNewTaxRegime)
            {
                cboNewTaxRegime.Text = "Yes";
            }
            else
            {
                cboNewTaxRegime.Text = "No";
            }

            // With no Form 10-IEA row, only the opt-out combo is reset to No; the acknowledgement
            // date and number boxes keep whatever they held.
            TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            DataTable dtPrev = Connect.GetTable(TPITRMod1.strsql);
            if (dtPrev.Rows.Count > 0)
            {
                cboOutNewTax.Text = dtPrev.Rows[0]["OutnewtaxRegime115BAC"].ToString();
                mskForm10IEADate.Text = dtPrev.Rows[0]["Form10IEAAckDate"].ToString();
                txtForm10IEAAckNo.Text = dtPrev.Rows[0]["Form10IEAAckno"].ToString();
            }
            else
            {
                cboOutNewTax.Text = "No";
            }
            TPITRMod1.strsql = "select * from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtPrev = Connect.GetTable(TPITRMod1.strsql);
            if (dtPrev.Rows.Count > 0)
            {
                cboNewTaxRegimeAY2122.Text = dtPrev.Rows[0]["OptedNewRegimeEarlierYear"].ToString();
                cboSection115BADAY.Text = dtPrev.Rows[0]["exercised_OptedoutAY"].ToString();
                mskForm10IEDate1.Text = dtPrev.Rows[0]["exercised_OptedoutDate"].ToString();
                txtForm10IEAckNo1.Text = dtPrev.Rows[0]["exercised_OptedoutAck"].ToString();
                string currStatus = dtPrev.Rows[0]["CurrentAYStatus"].ToString();
                // CompareString with false is a case-sensitive binary comparison, so only the
                // exact strings Optingnow or Notopting tick a radio button; any other value,
                // including empty, leaves both radios unchanged.
                if (Operators.CompareString(currStatus, "Optingnow", false) == 0)
                {
                    rdoOptNow.Checked = true;
                }
                else if (Operators.CompareString(currStatus, "Notopting", false) == 0)
                {
                    rdoNotOpt.Checked = true;
                }
                // Near the end of the method these two boxes are set again from a second query on
                // Form10IEDetls, and that later assignment is the one that stays on screen.
                mskForm10IEDate.Text = dtPrev.Rows[0]["AckDate"].ToString();
                txtForm10IEAckNo.Text = dtPrev.Rows[0]["Ackno"].ToString();
            }
            // Same pattern as Form 10-IEA: a missing Form 10-IFA row sets the 115BAE combo to No
            // and leaves its date and acknowledgement boxes untouched.
            TPITRMod1.strsql = "select * from Form10IFADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtPrev = Connect.GetTable(TPITRMod1.strsql);
            if (dtPrev.Rows.Count > 0)
            {
                cboNewtax115BAE.Text = dtPrev.Rows[0]["OptednewtaxRegime115BAE"].ToString();
                mskForm10IFADate.Text = dtPrev.Rows[0]["Form10IFAAckDate"].ToString();
                txtForm10IFAAckNo.Text = dtPrev.Rows[0]["Form10IFAAckno"].ToString();
            }
            else
            {
                cboNewtax115BAE.Text = "No";
            }

            // dtAssesseeInfo must already be loaded before this call. If it has no rows, none of
            // the identity, address, representative or verification fields below are touched.
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                txtOrgName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
                var l = dtAssesseeInfo.Rows[0]["Status"].ToString();
                // Maps the stored legal status to the Status and Sub-status combo texts. A status
                // with no case here leaves both combos as they were, and Local Authority sets only
                // the status, so its sub-status keeps its previous text.
                switch (l ?? "")
                {
                    case "Firm":
                    case "Professional Firm":
                    case "Unregistered Firm":
                        {
                            cboStatus.Text = "Firm";
                            cboSubStatus.Text = "Partnership Firm";
                            break;
                        }

                    case "Limited Liability Firm":
                        {
                            cboStatus.Text = "Firm";
                            cboSubStatus.Text = "Limited Liability Partnership";
                            break;
                        }

                    case "Co-operative Society":
                        {
                            cboStatus.Text = "AOP/BOI";
                            cboSubStatus.Text = "Cooperative Society";
                            break;
                        }

                    case "Society Regd under Societies Regd Act":
                        {
                            cboStatus.Text = "AOP/BOI";
                            cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
                            break;
                        }

                    case "Co-operative Bank":
                        {
                            cboStatus.Text = "AOP/BOI";
                            // IIf picks the default co-operative bank text when PANSubStatus is
                            // empty and otherwise shows the stored sub-status unchanged; both
                            // branches are evaluated, which here only means reading the column
                            // twice.
                            cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString(), "", false) == 0, "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank", dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
                            break;
                        }

                    case "Artificial Juridical Person":
                        {
                            cboStatus.Text = "Artificial juridical person";
                            // Same fallback pattern: an empty PANSubStatus shows Other AJP, while
                            // any stored value is used as is.
                            cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString(), "", false) == 0, "Other AJP", dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
                            break;
                        }

                    case "Local Authority":
                        {
                            cboStatus.Text = "Local authority";
                            break;
                        }

                    case "Trust/Institution Regd u/s 12A":
                        {
                            cboStatus.Text = "AOP/BOI";
                            cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
                            break;
                        }

                    case "AOP":
                    case "BOI":
                        {
                            cboStatus.Text = "AOP/BOI";
                            // Only two exact sub-status strings are recognised. The Primary
                            // Agricultural Credit Society value is shown as the Cooperative Bank
                            // other than PACS text, and anything else, empty included, becomes Any
                            // Other AOP/BOI.
                            var ax = dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
                            if (Operators.CompareString(ax, "Trust other than trust eligible to file return in ITR-7", false) == 0)
                            {
                                cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
                            }
                            else if (Operators.CompareString(ax, "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank", false) == 0)
                            {
                                cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
                            }
                            else
                            {
                                cboSubStatus.Text = "Any Other AOP/BOI";
                            }

                            break;
                        }

                    case "AOP(Trust)":
                        {
                            cboStatus.Text = "AOP/BOI";
                            // Copied without a fallback, so an empty PANSubStatus leaves the
                            // sub-status combo text empty.
                            cboSubStatus.Text = dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
                            break;
                        }
                }
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                mskDateofBusCommencement.Text = dtAssesseeInfo.Rows[0]["DOC"].ToString();
                cboFPI.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
                txtSEBIRegNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
                // The PA address columns are used when ResAddressFlag is empty or exactly False,
                // and the RA columns for any other value such as True. The non-short-circuit |
                // evaluates both comparisons.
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

                // TrustReg supplies the LLPIN box, and the country is set to India whichever
                // address set was chosen above.
                txtLLPIN.Text = dtAssesseeInfo.Rows[0]["TrustReg"].ToString();
                cboCountry.Text = "India";
                txtZipCode.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                // Both e-mail addresses are trimmed of leading and trailing spaces before display.
                txtEmail1.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                txtEmail2.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                // Representative details are filled only when RepFlag is exactly True; otherwise
                // the flag shows No and the name, address and PAN boxes keep their earlier text.
                if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
                {
                    cboAsseseeRepFlg.Text = "Yes";
                    txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                    txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
                    mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                }
                else
                {
                    cboAsseseeRepFlg.Text = "No";
                }

                txtFullName.Text = dtAssesseeInfo.Rows[0]["AuthName"].ToString();
                txtFatherName.Text = dtAssesseeInfo.Rows[0]["AuthFName"].ToString();
                txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                // The place of verification always comes from the PA town column, whichever
                // address set was shown above, and the form date is today's date in dd/MM/yyyy
                // rather than a stored value.
                txtFormPlace.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
                mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                cboCapacity.Text = dtAssesseeInfo.Rows[0]["AuthCap"].ToString();
            }

            // TRP identifier and name come from the key/value option table. Each key is found with
            // a DataTable.Select filter, so if several rows share a key the first match wins, and
            // a missing key leaves its box unchanged.
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
                {
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                }

                if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
                {
                    txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                }
            }

            DataTable dt;
            i = 0;
            // Bank rows are split by SWIFTCode length. A code longer than two characters sends the
            // row to the foreign grid at cursor k; a shorter or empty code sends it to the
            // domestic grid at cursor j. For example, an eight-character SWIFT code lands in the
            // foreign grid, while a row with only an IFSC lands in the domestic one.
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            dt = Connect.GetTable(TPITRMod1.strsql);
            {
                int withBlock = dt.Rows.Count - 1;
                for (i = 0; i <= withBlock; i++)
                {
                    if (Strings.Len(dt.Rows[i]["SWIFTCode"].ToString()) > 2)
                    {
                        // The grid grows when the cursor reaches the last existing row. For
                        // example, with RowCount 3 and k = 2, RowCount becomes 4 before row 2 is
                        // written, which leaves a blank row after the data.
                        if (k >= sprBankForeign_Sheet1.RowCount - 1)
                        {
                            sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1;
                        }

                        sprBankForeign_Sheet1.Cells[k, 0].Text = Strings.Trim(dt.Rows[i]["SWIFTCode"].ToString());
                        sprBankForeign_Sheet1.Cells[k, 1].Text = dt.Rows[i]["BankName"].ToString();
                        // Columns are not filled in order: the account number goes to column 3 and
                        // the country to column 2.
                        sprBankForeign_Sheet1.Cells[k, 3].Text = dt.Rows[i]["AccountNumber"].ToString();
                        sprBankForeign_Sheet1.Cells[k, 2].Text = dt.Rows[i]["CountryName"].ToString();
                        k = (short)(k + 1);
                    }
                    else
                    {
                        if (j >= sprSchBA_Sheet1.RowCount - 1)
                        {
                            sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
                        }

                        sprSchBA_Sheet1.Cells[j, 0].Text = Strings.Trim(dt.Rows[i]["IFSCCode"].ToString());
                        sprSchBA_Sheet1.Cells[j, 1].Text = dt.Rows[i]["BankName"].ToString();
                        sprSchBA_Sheet1.Cells[j, 2].Text = dt.Rows[i]["AccountNumber"].ToString();
                        sprSchBA_Sheet1.Cells[j, 4].Text = dt.Rows[i]["AccountType"].ToString();
                        // When the Bank table holds exactly one row in total, counting foreign
                        // rows too, that account is marked Yes in column 3 whatever its ECS value.
                        // Otherwise only an exact Y gives Yes and anything else gives No.
                        if (dt.Rows.Count == 1)
                        {
                            sprSchBA_Sheet1.Cells[j, 3].Text = "Yes";
                        }
                        else if (Operators.CompareString(dt.Rows[i]["ECS"].ToString(), "Y", false) == 0)
                        {
                            sprSchBA_Sheet1.Cells[j, 3].Text = "Yes";
                        }
                        else
                        {
                            sprSchBA_Sheet1.Cells[j, 3].Text = "No";
                        }

                        j = (short)(j + 1);
                    }
                }

                //--- Fill bank details that may not be in individual saved banks---
                TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
                // SchBBank rows are appended after the domestic Bank rows and continue the same j
                // cursor, so they never overwrite them. Here column 4 receives BalanceAmount,
                // where Bank rows hold the account type, and column 3 is not written.
                dt.Clear();
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                {
                    var withBlock1 = dt.Rows.Count - 1;
                    i = 0;
                    for (; i <= withBlock1; i++)
                    {
                        if (j >= sprSchBA_Sheet1.RowCount - 1)
                        {
                            sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
                        }

                        sprSchBA_Sheet1.Cells[j, 0].Value = Strings.Trim(dt.Rows[i]["IFSC"].ToString());
                        sprSchBA_Sheet1.Cells[j, 1].Value = dt.Rows[i]["BankName"].ToString();
                        sprSchBA_Sheet1.Cells[j, 2].Value = dt.Rows[i]["AccountNumber"].ToString();
                        sprSchBA_Sheet1.Cells[j, 4].Text = dt.Rows[i]["BalanceAmount"].ToString();
                        j = (short)(j + 1);
                    }

                    // j now counts Bank domestic rows plus SchBBank rows, so the flag becomes Yes
                    // if either source had a row. Foreign-only banks do not set it, and with zero
                    // rows the combo keeps its earlier text.
                    if (j > 0)
                    {
                        cboBankFlag.Text = "Yes";
                    }
                }
            }

            // Partner rows feed two grids. Each row whose trimmed Admitted value is not Retired
            // goes to the member grid at k, and each row with any non-empty Admitted value goes to
            // the changed-member grid at j. So a blank value lands in the member grid only,
            // Retired in the changed grid only, and any other value in both.
            TPITRMod1.strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            {
                j = 0;
                k = 0;
                if (dt.Rows.Count > 0)
                {
                    int withBlock2 = dt.Rows.Count - 1;
                    for (i = 0; i <= withBlock2; i++)
                    {
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["Admitted"].ToString()), "Retired", false) != 0)
                        {
                            // Unlike the bank grids, these grow only when the cursor equals
                            // RowCount, so no spare blank row is added. For example, with RowCount
                            // 2 and k = 2, RowCount becomes 3 and row 2 is filled.
                            if (k >= sprMemberInfo_Sheet1.RowCount)
                            {
                                sprMemberInfo_Sheet1.RowCount = sprMemberInfo_Sheet1.RowCount + 1;
                            }

                            sprMemberInfo_Sheet1.Cells[k, 0].Text = dt.Rows[i]["PartnerName"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 1].Text = dt.Rows[i]["PartnerAddress"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 2].Text = dt.Rows[i]["PartnerCity"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 3].Text = dt.Rows[i]["PartnerState"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 4].Text = dt.Rows[i]["PartnerPIN"].ToString();
                            // ProfitRatio is multiplied by 100 for display: a stored 0.25 shows as
                            // 25. Val reads the leading numeric part of the text and yields 0 for
                            // empty or non-numeric values.
                            sprMemberInfo_Sheet1.Cells[k, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["ProfitRatio"].ToString()) * 100);
                            sprMemberInfo_Sheet1.Cells[k, 6].Text = dt.Rows[i]["PartnerPAN"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 7].Text = dt.Rows[i]["LLPINO"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 8].Text = PANStatus(dt.Rows[i]["PartnerPANstatus"].ToString());
                            sprMemberInfo_Sheet1.Cells[k, 9].Text = dt.Rows[i]["CapitalIntRate"].ToString();
                            // The salary column shows SalaryPaid when it parses to a positive
                            // number. A zero, negative or blank SalaryPaid falls back to
                            // PartnerSal.
                            if (Conversion.Val(dt.Rows[i]["SalaryPaid"].ToString()) > 0d)
                            {
                                sprMemberInfo_Sheet1.Cells[k, 10].Text = dt.Rows[i]["SalaryPaid"].ToString();
                            }
                            else
                            {
                                sprMemberInfo_Sheet1.Cells[k, 10].Text = dt.Rows[i]["PartnerSal"].ToString();
                            }

                            sprMemberInfo_Sheet1.Cells[k, 11].Text = dt.Rows[i]["AadharNo"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 12].Text = dt.Rows[i]["CountryName"].ToString();
                            sprMemberInfo_Sheet1.Cells[k, 13].Text = dt.Rows[i]["ZipCode"].ToString();
                            k = (short)(k + 1);
                        }

                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["Admitted"].ToString()), "", false) != 0)
                        {
                            // The change flag turns Yes on the first admitted or retired partner
                            // and is never set back to No in this method.
                            cboMemberChange.Text = "Yes";
                            if (j >= sprManagingCompany_Sheet1.RowCount)
                            {
                                sprManagingCompany_Sheet1.RowCount = sprManagingCompany_Sheet1.RowCount + 1;
                            }

                            sprManagingCompany_Sheet1.Cells[j, 0].Text = dt.Rows[i]["PartnerName"].ToString();
                            sprManagingCompany_Sheet1.Cells[j, 1].Text = dt.Rows[i]["Admitted"].ToString();
                            sprManagingCompany_Sheet1.Cells[j, 2].Text = dt.Rows[i]["PartnerPAN"].ToString();
                            sprManagingCompany_Sheet1.Cells[j, 3].Text = dt.Rows[i]["DateofAdmission"].ToString();
                            // Column 4 carries SalaryPaid only for retired partners; every other
                            // changed partner gets 0.
                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["Admitted"].ToString()), "Retired", false) == 0)
                            {
                                sprManagingCompany_Sheet1.Cells[j, 4].Text = dt.Rows[i]["SalaryPaid"].ToString();
                            }
                            else
                            {
                                sprManagingCompany_Sheet1.Cells[j, 4].Text = Conversions.ToString(0);
                            }

                            sprManagingCompany_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["ProfitRatio"].ToString()) * 100);
                            j = (short)(j + 1);
                        }
                    }
                }

                // Both Change handlers are called directly with null sender and arguments once the
                // grids are filled, so any recalculation they do runs on the loaded rows.
                sprManagingCompany_Change(null, null);
                sprMemberInfo_Change(null, null);
                // Fill AOP and BOI configuratio 
                TPITRMod1.strsql = "Select IsAnyMemberForeignCompany,PercentageOfMember,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo="
                    + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                // AOPMemIncomeExceeds shows Yes only for the exact text True; any other value,
                // empty included, shows No. With no config row, all three controls keep their
                // earlier values.
                dt.Clear();
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    cboForeignCompany.Text = dt.Rows[0]["IsAnyMemberForeignCompany"].ToString();
                    mskShareAOP.Text = dt.Rows[0]["PercentageOfMember"].ToString();
                    cboIncFrmMemberOfAop.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dt.Rows[0]["AOPMemIncomeExceeds"].ToString(), "True", false) == 0, "Yes", "No"));
                }

                // ----AOP Share of Income & Allocation Report
                TPITRMod1.strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='"+TPITRMod1.strAY+"'";
                dt.Clear();
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    // Both cursors restart at 0, so AOP allocation rows are written over the
                    // partner rows at the same grid positions. Partner rows beyond the last AOP
                    // row stay in the grids.
                    j = 0;
                    k = 0;
                    {
                        int withBlock3 = dt.Rows.Count - 1;
                        for (i = 0; i <= withBlock3; i++)
                        {
                            // The member grid is grown before the filter below is checked. A
                            // skipped row can therefore leave at most one extra blank row at the
                            // end, because k does not advance on a skip.
                            if (k >= sprMemberInfo_Sheet1.RowCount)
                            {
                                sprMemberInfo_Sheet1.RowCount = sprMemberInfo_Sheet1.RowCount + 1;
                            }

                            // A member is listed only when IsCompany is not Retired and MemberName
                            // is non-empty; & evaluates both tests. ProfitRatio is written as
                            // stored here, without the ×100 used for partners, and columns 12 and
                            // 13 are left unwritten.
                            if (Operators.CompareString(dt.Rows[i]["IsCompany"].ToString(), "Retired", false) != 0 & Operators.CompareString(dt.Rows[i]["MemberName"].ToString(), "", false) != 0)
                            {
                                sprMemberInfo_Sheet1.Cells[k, 0].Text = dt.Rows[i]["MemberName"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 1].Text = dt.Rows[i]["PartnerAddress"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 2].Text = dt.Rows[i]["PartnerCity"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 3].Text = dt.Rows[i]["PartnerState"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 4].Text = dt.Rows[i]["PartnerPIN"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 5].Text = dt.Rows[i]["ProfitRatio"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 6].Text = dt.Rows[i]["PartnerPAN"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 8].Text = dt.Rows[i]["MemberStatus"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 10].Text = dt.Rows[i]["Remuneration"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 7].Text = dt.Rows[i]["LLPNo"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 9].Text = dt.Rows[i]["IntRate"].ToString();
                                sprMemberInfo_Sheet1.Cells[k, 11].Text = dt.Rows[i]["AadharNo"].ToString();
                                k = (short)(k + 1);
                            }

                            // Any non-empty trimmed IsCompany puts the row in the changed-member
                            // grid. In this path column 2 holds the admission date and column 3
                            // the ratio ×100, whereas the partner path puts PAN in column 2 and
                            // the date in column 3. cboMemberChange is not set from these rows.
                            if (Operators.CompareString(Strings.Trim(dt.Rows[i]["IsCompany"].ToString()), "", false) != 0)
                            {
                                if (j >= sprManagingCompany_Sheet1.RowCount)
                                {
                                    sprManagingCompany_Sheet1.RowCount = sprManagingCompany_Sheet1.RowCount + 1;
                                }

                                sprManagingCompany_Sheet1.Cells[j, 0].Text = dt.Rows[i]["MemberName"].ToString();
                                sprManagingCompany_Sheet1.Cells[j, 1].Text = dt.Rows[i]["IsCompany"].ToString();
                                sprManagingCompany_Sheet1.Cells[j, 2].Text = dt.Rows[i]["DateofAdmission"].ToString();
                                sprManagingCompany_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["ProfitRatio"].ToString()) * 100);
                                j = (short)(j + 1);
                            }
                        }
                    }

                    // Only the member grid's Change handler is rerun after AOP rows, and only when
                    // the allocation table returned at least one row.
                    sprMemberInfo_Change(null, null);
                }

                // -----Unlisted Shares-----
                TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
                dt.Clear();
                dt = Connect.GetTable(TPITRMod1.strsql);
                {
                    // k is both the grid row and the DataTable row index, so grid row n shows the
                    // nth share record in RowID order. With no rows the bound is -1 and the loop
                    // body never runs.
                    var withBlock4 = (short)(dt.Rows.Count - 1);
                    k = 0;
                    for (; k <= withBlock4; k = (short)unchecked(k + 1))
                    {
                        // Uses the same last-row growth rule as the bank grids, so a blank row
                        // follows the last written share.
                        if (k >= sprUnlisted_Sheet1.RowCount - 1)
                        {
                            sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
                        }

                        sprUnlisted_Sheet1.Cells[k, 0].Text = dt.Rows[k]["ComName"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 1].Text = dt.Rows[k]["ComType"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 2].Text = dt.Rows[k]["ComPAN"].ToString();
                        // Counts, costs, dates and prices are assigned through Value as strings,
                        // while the company name, type and PAN use Text.
                        sprUnlisted_Sheet1.Cells[k, 3].Value = dt.Rows[k]["OP_Shares"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 4].Value = dt.Rows[k]["OP_CostAqu"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 5].Value = dt.Rows[k]["Acq_Shares"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 6].Value = dt.Rows[k]["Acq_Date"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 7].Value = dt.Rows[k]["Acq_FVPS"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 8].Value = dt.Rows[k]["Acq_IssuePriceShare"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 9].Value = dt.Rows[k]["Acq_PurchasePrice"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 10].Value = dt.Rows[k]["ST_Shares"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 11].Value = dt.Rows[k]["ST_SalesPrice"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 12].Value = dt.Rows[k]["CB_Shares"].ToString();
                        sprUnlisted_Sheet1.Cells[k, 13].Value = dt.Rows[k]["CB_Acquisition"].ToString();
                    }
                }
            }

            // Form10IEDetls is read again, and these assignments overwrite the acknowledgement
            // boxes and radio choice set from the first read. This time the AY 2021-22 combo comes
            // from the NewTaxRegimeAY2122 column instead of OptedNewRegimeEarlierYear, and that is
            // the value left on screen.
            TPITRMod1.strsql = "select Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                txtForm10IEAckNo.Text = dt.Rows[0]["Ackno"].ToString();
                mskForm10IEDate.Text = dt.Rows[0]["AckDate"].ToString();
                cboNewTaxRegimeAY2122.Text = dt.Rows[0]["NewTaxRegimeAY2122"].ToString();
                string currStatus = dt.Rows[0]["CurrentAYStatus"].ToString();
                if (Operators.CompareString(currStatus, "Optingnow", false) == 0)
                {
                    rdoOptNow.Checked = true;
                }
                else if (Operators.CompareString(currStatus, "Notopting", false) == 0)
                {
                    rdoNotOpt.Checked = true;
                }
            }

            // Only the last table is disposed; earlier tables were simply released when dt was
            // reassigned.
            dt.Dispose();
            // The remaining schedules load in this fixed order after the general details and grids
            // above. FillDonations is called only when blnNewTaxRegime is false, and every other
            // Fill method runs under both regimes.
            FillAuditor_OI_Details();
            FillBalanceSheet();
            FillSchedulePL();
            FillDepreciation();
            FillExemptIncome();
            FillScheduleHP();
            FillScheduleBP();
            FillScheduleCG();
            FillScheduleOS();
            if (!blnNewTaxRegime)
            {
                FillDonations();
            }

            FillDeduction_80GGC_80IAC_80LA();
            Fill_VIA_80Details();
            FillInterestDetails();
            FillScheduleCYLA_BFLA_CFL_UD();
            FillTaxDetails_SI();
            FillAMTC();
            FillScheduleTDS();
            FillScheduleQD();
            FillOtherSchedule();
            FillITRDueDate();
        }
    }
}

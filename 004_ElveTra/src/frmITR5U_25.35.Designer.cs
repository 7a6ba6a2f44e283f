using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void FillFromDataBase()
        {
            short intRow1 = 0;
            short intRow2 = 0;
            blnDoNotRoundChallan = false;
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(TPITRMod1.dtOption.Rows.Count, 0, false)))
            {
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(TPITRMod1.dtOption.Select("KeyName = 'DoNotRoundChallan'").Length, 0, false)) && Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DoNotRoundChallan'")[0]["KeyValue"].ToString(), "True", false) == 0)
                {
                    blnDoNotRoundChallan = true;
                }
            }
            if (blnNewTaxRegime)
            {
                cboNewTaxRegime.Text = "Yes";
            }
            else
            {
                cboNewTaxRegime.Text = "No";
            }
            cboOutNewTax2024.Text = "";
            cboOutNewTax12025.Text = "";
            cboOutNewTax12025.Text = "";
            cboOutNewTax22025.Text = "";
            cboSection115BADAY.Text = "";
            cboNewtax115BAE.Text = "";
            cboOutNewTax2.Text = "";
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtAssesseeInfo.Rows.Count, 0, false)))
            {
                txtOrgName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
                string strStatus = dtAssesseeInfo.Rows[0]["Status"].ToString();
                switch (strStatus)
                {
                    case "Firm":
                    case "Professional Firm":
                    case "Unregistered Firm":
                        cboStatus.Text = "Firm";
                        cboSubStatus.Text = "Partnership Firm";
                        break;
                    case "Limited Liability Firm":
                        cboStatus.Text = "Firm";
                        cboSubStatus.Text = "Limited Liability Partnership";
                        break;
                    case "Co-operative Society":
                        cboStatus.Text = "AOP/BOI";
                        cboSubStatus.Text = "Cooperative Society";
                        break;
                    case "Society Regd under Societies Regd Act":
                        cboStatus.Text = "AOP/BOI";
                        cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
                        break;
                    case "Co-operative Bank":
                        cboStatus.Text = "AOP/BOI";
                        cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString(), "", false) == 0, "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank", dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
                        break;
                    case "Artificial Juridical Person":
                        cboStatus.Text = "Artificial juridical person";
                        cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString(), "", false) == 0, "Other AJP", dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
                        break;
                    case "Local Authority":
                        cboStatus.Text = "Local authority";
                        break;
                    case "Trust/Institution Regd u/s 12A":
                        cboStatus.Text = "AOP/BOI";
                        cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
                        break;
                    case "AOP":
                    case "BOI":
                        {
                            cboStatus.Text = "AOP/BOI";
                            string strSubStatus = dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
                            if (Operators.CompareString(strSubStatus, "Trust other than trust eligible to file return in ITR-7", false) == 0)
                            {
                                cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
                            }
                            else if (Operators.CompareString(strSubStatus, "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank", false) == 0)
                            {
                                cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
                            }
                            else if (Operators.CompareString(strSubStatus, "Society Registered under Societies Registration Act", false) == 0)
                            {
                                cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
                            }
                            else
                            {
                                cboSubStatus.Text = dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
                            }
                            break;
                        }
                    case "AOP(Trust)":
                        cboStatus.Text = "AOP/BOI";
                        cboSubStatus.Text = dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
                        break;
                }
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                mskDateofBusCommencement.Text = dtAssesseeInfo.Rows[0]["DOC"].ToString();
                cboFPI.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
                txtSEBIRegNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
                txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
                mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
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
                txtLLPIN.Text = dtAssesseeInfo.Rows[0]["TrustReg"].ToString();
                cboCountry.Text = "India";
                txtZipCode.Text = dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                txtEmail2.Text = dtAssesseeInfo.Rows[0]["eMail2"].ToString();
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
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
                txtFormPlace.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
                mskFormDate.Text = Strings.Format(System.DateTime.Now.Date, "dd/MM/yyyy");
                cboCapacity.Text = dtAssesseeInfo.Rows[0]["AuthCap"].ToString();
            }
            if (!Strings.UCase(cboSubStatus.Text).Contains("COOPERATIVE") && (Strings.UCase(cboStatus.Text).Contains("AOP/BOI") || cboStatus.Text.Contains("Artificial juridical person")))
            {
                TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                System.Data.DataTable dtForm10IEA = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtForm10IEA.Rows.Count, 0, false)))
                {
                    string strOutNewTax = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC"].ToString();
                    if (Operators.CompareString(strOutNewTax, "Yes-within the due date", false) == 0)
                    {
                        cboOutNewTax2024.Text = "Yes";
                    }
                    else if (Operators.CompareString(strOutNewTax, "Yes-but beyond the due date", false) == 0 || Operators.CompareString(strOutNewTax, "No", false) == 0)
                    {
                        cboOutNewTax2024.Text = "No";
                    }
                    else if (Operators.CompareString(strOutNewTax, "NA", false) == 0)
                    {
                        cboOutNewTax2024.Text = "NA";
                    }
                    mskForm10IEADate2024.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate"].ToString();
                    txtForm10IEAAckNo2024.Text = dtForm10IEA.Rows[0]["Form10IEAAckno"].ToString();
                    cboOutNewTax2025.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC1"].ToString();
                    mskForm10IEADate2025.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate1"].ToString();
                    txtForm10IEAAckNo2025.Text = dtForm10IEA.Rows[0]["Form10IEAAckno1"].ToString();
                    cboOutNewTax12025.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC2"].ToString();
                    mskForm10IEADate12025.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate2"].ToString();
                    txtForm10IEAAckNo12025.Text = dtForm10IEA.Rows[0]["Form10IEAAckno2"].ToString();
                    cboOutNewTax22025.Text = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC3"].ToString();
                    mskForm10IEADate22025.Text = dtForm10IEA.Rows[0]["Form10IEAAckDate3"].ToString();
                    txtForm10IEAAckNo22025.Text = dtForm10IEA.Rows[0]["Form10IEAAckno3"].ToString();
                    ChkSetA.Checked = true;
                    ChkSetB.Checked = false;
                }
                else
                {
                    if (blnNewTaxRegime)
                    {
                        cboOutNewTax2.Text = "No";
                    }
                    else
                    {
                        cboOutNewTax2.Text = "Yes";
                    }
                    ChkSetA.Checked = false;
                    ChkSetB.Checked = true;
                }
            }
            if (Strings.UCase(cboSubStatus.Text).Contains("COOPERATIVE"))
            {
                cboNewTaxRegimeAY2122.SelectedIndex = -1;
                TPITRMod1.strsql = "select * from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                System.Data.DataTable dtForm10IE = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtForm10IE.Rows.Count, 0, false)))
                {
                    cboNewTaxRegimeAY2122.Text = dtForm10IE.Rows[0]["OptedNewRegimeEarlierYear"].ToString();
                    cboSection115BADAY.Text = dtForm10IE.Rows[0]["exercised_OptedoutAY"].ToString();
                    mskForm10IEDate1.Text = dtForm10IE.Rows[0]["exercised_OptedoutDate"].ToString();
                    txtForm10IEAckNo1.Text = dtForm10IE.Rows[0]["exercised_OptedoutAck"].ToString();
                    string strCurrentAYStatus = dtForm10IE.Rows[0]["CurrentAYStatus"].ToString();
                    if (Operators.CompareString(strCurrentAYStatus, "Optingnow", false) == 0)
                    {
                        rdoOptNow.Checked = true;
                    }
                    else if (Operators.CompareString(strCurrentAYStatus, "Notopting", false) == 0)
                    {
                        rdoNotOpt.Checked = true;
                    }
                    mskForm10IEDate.Text = dtForm10IE.Rows[0]["AckDate"].ToString();
                    txtForm10IEAckNo.Text = dtForm10IE.Rows[0]["Ackno"].ToString();
                }
                TPITRMod1.strsql = "select * from Form10IFADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                System.Data.DataTable dtForm10IFA = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtForm10IFA.Rows.Count, 0, false)))
                {
                    cboNewtax115BAE.Text = dtForm10IFA.Rows[0]["OptednewtaxRegime115BAE"].ToString();
                    mskForm10IFADate.Text = dtForm10IFA.Rows[0]["Form10IFAAckDate"].ToString();
                    txtForm10IFAAckNo.Text = dtForm10IFA.Rows[0]["Form10IFAAckno"].ToString();
                }
                else
                {
                    cboNewtax115BAE.Text = "No";
                }
            }
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(TPITRMod1.dtOption.Rows.Count, 0, false)))
            {
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length, 0, false)))
                {
                    txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
                }
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length, 0, false)))
                {
                    txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
                }
            }
            i = 0;
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString();
            System.Data.DataTable dtTemp = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                int intLastBankRow = dtTemp.Rows.Count - 1;
                for (i = 0; i <= intLastBankRow; i++)
                {
                    if (Strings.Len(dtTemp.Rows[i]["SWIFTCode"].ToString()) > 2)
                    {
                        if (intRow2 >= sprBankForeign_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView sheet = sprBankForeign_Sheet1;
                            FarPoint.Win.Spread.SheetView sheetView = sheet;
                            sheet.RowCount = sheetView.RowCount + 1;
                        }
                        sprBankForeign_Sheet1.Cells[(int)intRow2, 0].Text = Strings.Trim(dtTemp.Rows[i]["SWIFTCode"].ToString());
                        sprBankForeign_Sheet1.Cells[(int)intRow2, 1].Text = dtTemp.Rows[i]["BankName"].ToString();
                        sprBankForeign_Sheet1.Cells[(int)intRow2, 3].Text = dtTemp.Rows[i]["AccountNumber"].ToString();
                        sprBankForeign_Sheet1.Cells[(int)intRow2, 2].Text = dtTemp.Rows[i]["CountryName"].ToString();
                        intRow2 += 1;
                    }
                    else
                    {
                        if (intRow1 >= sprSchBA_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView sheet2 = sprSchBA_Sheet1;
                            FarPoint.Win.Spread.SheetView sheetView = sheet2;
                            sheet2.RowCount = sheetView.RowCount + 1;
                        }
                        sprSchBA_Sheet1.Cells[(int)intRow1, 0].Text = Strings.Trim(dtTemp.Rows[i]["IFSCCode"].ToString());
                        sprSchBA_Sheet1.Cells[(int)intRow1, 1].Text = dtTemp.Rows[i]["BankName"].ToString();
                        sprSchBA_Sheet1.Cells[(int)intRow1, 2].Text = dtTemp.Rows[i]["AccountNumber"].ToString();
                        sprSchBA_Sheet1.Cells[(int)intRow1, 4].Text = dtTemp.Rows[i]["AccountType"].ToString();
                        if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(dtTemp.Rows.Count, 1, false)))
                        {
                            sprSchBA_Sheet1.Cells[(int)intRow1, 3].Text = "Yes";
                        }
                        else if (Operators.CompareString(dtTemp.Rows[i]["ECS"].ToString(), "Y", false) == 0)
                        {
                            sprSchBA_Sheet1.Cells[(int)intRow1, 3].Text = "Yes";
                        }
                        else
                        {
                            sprSchBA_Sheet1.Cells[(int)intRow1, 3].Text = "No";
                        }
                        intRow1 += 1;
                    }
                }
                TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString();
                dtTemp.Clear();
                dtTemp = new System.Data.DataTable();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                int intLastSchBRow = dtTemp.Rows.Count - 1;
                for (i = 0; i <= intLastSchBRow; i++)
                {
                    if (intRow1 >= sprSchBA_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheet3 = sprSchBA_Sheet1;
                        FarPoint.Win.Spread.SheetView sheetView = sheet3;
                        sheet3.RowCount = sheetView.RowCount + 1;
                    }
                    sprSchBA_Sheet1.Cells[(int)intRow1, 0].Value = Strings.Trim(dtTemp.Rows[i]["IFSC"].ToString());
                    sprSchBA_Sheet1.Cells[(int)intRow1, 1].Value = dtTemp.Rows[i]["BankName"].ToString();
                    sprSchBA_Sheet1.Cells[(int)intRow1, 2].Value = dtTemp.Rows[i]["AccountNumber"].ToString();
                    sprSchBA_Sheet1.Cells[(int)intRow1, 4].Text = dtTemp.Rows[i]["BalanceAmount"].ToString();
                    intRow1 += 1;
                }
                if (intRow1 > 0)
                {
                    cboBankFlag.Text = "Yes";
                }
                TPITRMod1.strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.ToString() + "'";
                dtTemp.Clear();
                dtTemp = new System.Data.DataTable();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                intRow1 = 0;
                intRow2 = 0;
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtTemp.Rows.Count, 0, false)))
                {
                    int intLastPartnerRow = dtTemp.Rows.Count - 1;
                    for (i = 0; i <= intLastPartnerRow; i++)
                    {
                        if (Operators.CompareString(Strings.Trim(dtTemp.Rows[i]["Admitted"].ToString()), "Retired", false) != 0)
                        {
                            if (intRow2 >= sprMemberInfo_Sheet1.RowCount)
                            {
                                FarPoint.Win.Spread.SheetView sheet4 = sprMemberInfo_Sheet1;
                                FarPoint.Win.Spread.SheetView sheetView = sheet4;
                                sheet4.RowCount = sheetView.RowCount + 1;
                            }
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 0].Text = dtTemp.Rows[i]["PartnerName"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 1].Text = dtTemp.Rows[i]["PartnerAddress"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 2].Text = dtTemp.Rows[i]["PartnerCity"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 3].Text = dtTemp.Rows[i]["PartnerState"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 4].Text = dtTemp.Rows[i]["PartnerPIN"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 5].Text = Conversions.ToString(Conversion.Val(dtTemp.Rows[i]["ProfitRatio"].ToString()) * 100.0);
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 6].Text = dtTemp.Rows[i]["PartnerPAN"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 7].Text = dtTemp.Rows[i]["LLPINO"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 8].Text = PANStatus(dtTemp.Rows[i]["PartnerPANstatus"].ToString());
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 9].Text = dtTemp.Rows[i]["CapitalIntRate"].ToString();
                            if (Conversion.Val(dtTemp.Rows[i]["SalaryPaid"].ToString()) > 0.0)
                            {
                                sprMemberInfo_Sheet1.Cells[(int)intRow2, 10].Text = dtTemp.Rows[i]["SalaryPaid"].ToString();
                            }
                            else
                            {
                                sprMemberInfo_Sheet1.Cells[(int)intRow2, 10].Text = dtTemp.Rows[i]["PartnerSal"].ToString();
                            }
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 11].Text = dtTemp.Rows[i]["AadharNo"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 12].Text = dtTemp.Rows[i]["CountryName"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 13].Text = dtTemp.Rows[i]["ZipCode"].ToString();
                            intRow2 += 1;
                        }
                        if (Operators.CompareString(Strings.Trim(dtTemp.Rows[i]["Admitted"].ToString()), "", false) != 0)
                        {
                            cboMemberChange.Text = "Yes";
                            if (intRow1 >= sprManagingCompany_Sheet1.RowCount)
                            {
                                FarPoint.Win.Spread.SheetView sheet5 = sprManagingCompany_Sheet1;
                                FarPoint.Win.Spread.SheetView sheetView = sheet5;
                                sheet5.RowCount = sheetView.RowCount + 1;
                            }
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 0].Text = dtTemp.Rows[i]["PartnerName"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 1].Text = dtTemp.Rows[i]["Admitted"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 2].Text = dtTemp.Rows[i]["PartnerPAN"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 3].Text = dtTemp.Rows[i]["DateofAdmission"].ToString();
                            if (Operators.CompareString(Strings.Trim(dtTemp.Rows[i]["Admitted"].ToString()), "Retired", false) == 0)
                            {
                                sprManagingCompany_Sheet1.Cells[(int)intRow1, 4].Text = dtTemp.Rows[i]["SalaryPaid"].ToString();
                            }
                            else
                            {
                                sprManagingCompany_Sheet1.Cells[(int)intRow1, 4].Text = Conversions.ToString(0);
                            }
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 5].Text = Conversions.ToString(Conversion.Val(dtTemp.Rows[i]["ProfitRatio"].ToString()) * 100.0);
                            intRow1 += 1;
                        }
                    }
                }
                sprManagingCompany_Change(null, null);
                sprMemberInfo_Change(null, null);
                TPITRMod1.strsql = "Select IsAnyMemberForeignCompany,PercentageOfMember,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";
                dtTemp.Clear();
                dtTemp = new System.Data.DataTable();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtTemp.Rows.Count, 0, false)))
                {
                    cboForeignCompany.Text = dtTemp.Rows[0]["IsAnyMemberForeignCompany"].ToString();
                    mskShareAOP.Text = dtTemp.Rows[0]["PercentageOfMember"].ToString();
                    cboIncFrmMemberOfAop.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtTemp.Rows[0]["AOPMemIncomeExceeds"].ToString(), "True", false) == 0, "Yes", "No"));
                }
                TPITRMod1.strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                dtTemp.Clear();
                dtTemp = new System.Data.DataTable();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtTemp.Rows.Count, 0, false)))
                {
                    intRow2 = 0;
                    intRow1 = 0;
                    int intLastMemberRow = dtTemp.Rows.Count - 1;
                    for (i = 0; i <= intLastMemberRow; i++)
                    {
                        if (intRow2 >= sprMemberInfo_Sheet1.RowCount)
                        {
                            FarPoint.Win.Spread.SheetView sheet6 = sprMemberInfo_Sheet1;
                            FarPoint.Win.Spread.SheetView sheetView = sheet6;
                            sheet6.RowCount = sheetView.RowCount + 1;
                        }
                        if (Operators.CompareString(dtTemp.Rows[i]["IsCompany"].ToString(), "Retired", false) != 0 && Operators.CompareString(dtTemp.Rows[i]["MemberName"].ToString(), "", false) != 0)
                        {
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 0].Text = dtTemp.Rows[i]["MemberName"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 1].Text = dtTemp.Rows[i]["PartnerAddress"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 2].Text = dtTemp.Rows[i]["PartnerCity"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 3].Text = dtTemp.Rows[i]["PartnerState"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 4].Text = dtTemp.Rows[i]["PartnerPIN"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 5].Text = dtTemp.Rows[i]["ProfitRatio"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 6].Text = dtTemp.Rows[i]["PartnerPAN"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 8].Text = dtTemp.Rows[i]["MemberStatus"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 10].Text = dtTemp.Rows[i]["Remuneration"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 7].Text = dtTemp.Rows[i]["LLPNo"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 9].Text = dtTemp.Rows[i]["IntRate"].ToString();
                            sprMemberInfo_Sheet1.Cells[(int)intRow2, 11].Text = dtTemp.Rows[i]["AadharNo"].ToString();
                            intRow2 += 1;
                        }
                        if (Operators.CompareString(Strings.Trim(dtTemp.Rows[i]["IsCompany"].ToString()), "", false) != 0)
                        {
                            if (intRow1 >= sprManagingCompany_Sheet1.RowCount)
                            {
                                FarPoint.Win.Spread.SheetView sheet7 = sprManagingCompany_Sheet1;
                                FarPoint.Win.Spread.SheetView sheetView = sheet7;
                                sheet7.RowCount = sheetView.RowCount + 1;
                            }
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 0].Text = dtTemp.Rows[i]["MemberName"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 1].Text = dtTemp.Rows[i]["IsCompany"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 2].Text = dtTemp.Rows[i]["PartnerPAN"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 3].Text = dtTemp.Rows[i]["DateofAdmission"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 4].Text = dtTemp.Rows[i]["Remuneration"].ToString();
                            sprManagingCompany_Sheet1.Cells[(int)intRow1, 5].Text = dtTemp.Rows[i]["ProfitRatio"].ToString();
                            intRow1 += 1;
                        }
                    }
                    sprMemberInfo_Change(null, null);
                }
                TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
                dtTemp.Clear();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                short intLastShareRow = (short)(dtTemp.Rows.Count - 1);
                intRow2 = 0;
                while (intRow2 <= intLastShareRow)
                {
                    if (intRow2 >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheet8 = sprUnlisted_Sheet1;
                        FarPoint.Win.Spread.SheetView sheetView = sheet8;
                        sheet8.RowCount = sheetView.RowCount + 1;
                    }
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 0].Text = dtTemp.Rows[(int)intRow2]["ComName"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 1].Text = dtTemp.Rows[(int)intRow2]["ComType"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 2].Text = dtTemp.Rows[(int)intRow2]["ComPAN"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 3].Value = dtTemp.Rows[(int)intRow2]["OP_Shares"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 4].Value = dtTemp.Rows[(int)intRow2]["OP_CostAqu"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 5].Value = dtTemp.Rows[(int)intRow2]["Acq_Shares"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 6].Value = dtTemp.Rows[(int)intRow2]["Acq_Date"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 7].Value = dtTemp.Rows[(int)intRow2]["Acq_FVPS"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 8].Value = dtTemp.Rows[(int)intRow2]["Acq_IssuePriceShare"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 9].Value = dtTemp.Rows[(int)intRow2]["Acq_PurchasePrice"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 10].Value = dtTemp.Rows[(int)intRow2]["ST_Shares"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 11].Value = dtTemp.Rows[(int)intRow2]["ST_SalesPrice"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 12].Value = dtTemp.Rows[(int)intRow2]["CB_Shares"].ToString();
                    sprUnlisted_Sheet1.Cells[(int)intRow2, 13].Value = dtTemp.Rows[(int)intRow2]["CB_Acquisition"].ToString();
                    intRow2 += 1;
                }
                TPITRMod1.strsql = "select Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dtTemp = new System.Data.DataTable();
                dtTemp = Connect.GetTable(TPITRMod1.strsql);
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(dtTemp.Rows.Count, 0, false)))
                {
                    txtForm10IEAckNo.Text = dtTemp.Rows[0]["Ackno"].ToString();
                    mskForm10IEDate.Text = dtTemp.Rows[0]["AckDate"].ToString();
                    cboNewTaxRegimeAY2122.Text = dtTemp.Rows[0]["NewTaxRegimeAY2122"].ToString();
                    string strAYStatus = dtTemp.Rows[0]["CurrentAYStatus"].ToString();
                    if (Operators.CompareString(strAYStatus, "Optingnow", false) == 0)
                    {
                        rdoOptNow.Checked = true;
                    }
                    else if (Operators.CompareString(strAYStatus, "Notopting", false) == 0)
                    {
                        rdoNotOpt.Checked = true;
                    }
                }
                dtTemp.Dispose();
                FillAuditor_OI_Details();
                FillBalanceSheet();
                FillSchedulePL();
                FillDepreciation();
                FillExemptIncome();
                FillScheduleHP();
                FillScheduleBP();
                FillScheduleCG();
                txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 12].Value));
                FillScheduleOS();
                if (!blnNewTaxRegime)
                {
                    FillDonations();
                }
                FillDeduction_80GGC_80IAC_80LA();
                Fill_VIA_80Details();
                FillInterestDetails();
                FillScheduleCYLA_BFLA_CFL_UD();
                txtSTCG15Per_TextChanged(null, null);
                txtLTCG10Per_TextChanged(null, null);
                FillAMTC();
                FillTaxDetails_SI();
                FillScheduleTDS();
                FillScheduleQD();
                FillOtherSchedule();
                FillITRDueDate();
                FillITRU();
            }
        }
    }
}

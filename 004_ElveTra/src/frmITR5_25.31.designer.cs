using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		private void FillFromDataBase()
		{
			int j = 0;
			int k = 0;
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
			if (dtAssesseeInfo.Rows.Count > 0)
			{
				// Company General Information
				// Asseeee Information
				txtOrgName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
				var _with1 = dtAssesseeInfo.Rows[0];
				switch (_with1["Status"].ToString())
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
						cboSubStatus.Text = Conversions.ToString(Interaction.IIf(string.Compare(_with1["PANSubStatus"].ToString(), "", false) == 0, "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank", _with1["PANSubStatus"].ToString()));
						break;
					}
					case "Artificial Juridical Person":
					{
						cboStatus.Text = "Artificial juridical person";
						cboSubStatus.Text = Conversions.ToString(Interaction.IIf(string.Compare(_with1["PANSubStatus"].ToString(), "", false) == 0, "Other AJP", _with1["PANSubStatus"].ToString()));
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
						string tmp = _with1["PANSubStatus"].ToString();
						switch (tmp)
						{
							case "Trust other than trust eligible to file return in ITR-7":
							{
								cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
								break;
							}
							case "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank":
							{
								cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
								break;
							}
							case "Society Registered under Societies Registration Act":
							{
								cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
								break;
							}
							default:
							{
								cboSubStatus.Text = _with1["PANSubStatus"].ToString();
								break;
							}
						}
						break;
					}
					case "AOP(Trust)":
					{
						cboStatus.Text = "AOP/BOI";
						cboSubStatus.Text = _with1["PANSubStatus"].ToString();
						break;
					}
				}
				txtPAN.Text = _with1["PAN"].ToString();
				mskDOB.Text = _with1["DOB"].ToString();
				mskDateofBusCommencement.Text = _with1["DOC"].ToString();
				cboFPI.Text = _with1["FPIApplicable"].ToString();
				txtSEBIRegNo.Text = _with1["SEBIRegNo"].ToString();
				txtLEINumber.Text = _with1["LEINumber"].ToString();
				mskLEIDate.Text = _with1["LEIDate"].ToString();

				// Address
				if (string.Compare(_with1["ResAddressFlag"].ToString(), "", false) == 0 | string.Compare(_with1["ResAddressFlag"].ToString(), "False", false) == 0)
				{
					txtAddress1.Text = _with1["PAFlat"].ToString();
					txtAddress2.Text = _with1["PAPremises"].ToString();
					txtAddress3.Text = _with1["PARoad"].ToString();
					txtAddress4.Text = _with1["PAArea"].ToString();
					txtCity.Text = _with1["PATown"].ToString();
					txtPIN.Text = _with1["PAPin"].ToString();
					cboState.Text = _with1["PAState"].ToString();
					txtSTDCode.Text = _with1["PASTDCode"].ToString();
					txtPhoneNo.Text = _with1["PAPhone"].ToString();
				}
				else
				{
					txtAddress1.Text = _with1["RAFlat"].ToString();
					txtAddress2.Text = _with1["RAPremises"].ToString();
					txtAddress3.Text = _with1["RARoad"].ToString();
					txtAddress4.Text = _with1["RAArea"].ToString();
					txtCity.Text = _with1["RATown"].ToString();
					txtPIN.Text = _with1["RAPin"].ToString();
					cboState.Text = _with1["RAState"].ToString();
					txtSTDCode.Text = _with1["RASTDCode"].ToString();
					txtPhoneNo.Text = _with1["RAPhone"].ToString();
				}
				txtLLPIN.Text = _with1["TrustReg"].ToString();
				cboCountry.Text = "India";
				// Company General Information/Communication Details
				txtZipCode.Text = _with1["ZipCode"].ToString();
				txtMobileNo1.Text = _with1["PAMobileNo"].ToString();
				txtMobileNo2.Text = _with1["RAMobile"].ToString();
				txtEmail1.Text = TPITRMod1.TrimSpaces(_with1["eFileMail"].ToString());
				txtEmail2.Text = _with1["eMail2"].ToString();
				cboResStatus.Text = _with1["ResidentialStatus"].ToString();
				if (string.Compare(_with1["RepFlag"].ToString(), "True", false) == 0)
				{
					cboAsseseeRepFlg.Text = "Yes";
					txtReprName.Text = _with1["RepName"].ToString();
					txtReprAddress.Text = _with1["RepAdd"].ToString();
					mskReprPAN.Text = _with1["RepPAN"].ToString();
				}
				else
				{
					cboAsseseeRepFlg.Text = "No";
				}
				// Verification.13 July 2021
				txtFullName.Text = _with1["AuthName"].ToString();
				txtFatherName.Text = _with1["AuthFName"].ToString();
				txtVerificationPAN.Text = _with1["AuthPAN"].ToString();
				txtFormPlace.Text = _with1["PATown"].ToString();
				mskFormDate.Text = Strings.Format(System.DateTime.Now.Date, "dd/MM/yyyy");
				cboCapacity.Text = _with1["AuthCap"].ToString();
			}
			//  '17-05-2021
			if (!Strings.UCase(cboSubStatus.Text).Contains("COOPERATIVE") && (Strings.UCase(cboStatus.Text).Contains("AOP/BOI") | cboStatus.Text.Contains("Artificial juridical person")))
			{
				// '115BAA 12.07.2021
				TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				var dtForm10IEA = Connect.GetTable(TPITRMod1.strsql);
				if (dtForm10IEA.Rows.Count > 0)
				{
					// '09.08.2021
					string strOutNewTax2024 = dtForm10IEA.Rows[0]["OutnewtaxRegime115BAC"].ToString();
					// '09.08.2021
					if (string.Compare(strOutNewTax2024, "Yes-within the due date", false) == 0)
					{
						cboOutNewTax2024.Text = "Yes";
					}
					else if (string.Compare(strOutNewTax2024, "Yes-but beyond the due date", false) == 0 || string.Compare(strOutNewTax2024, "No", false) == 0)
					{
						cboOutNewTax2024.Text = "No";
					}
					else if (string.Compare(strOutNewTax2024, "NA", false) == 0)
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
				// '115BAA 12.07.2021
				TPITRMod1.strsql = "select * from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				var dtForm10IE = Connect.GetTable(TPITRMod1.strsql);
				if (dtForm10IE.Rows.Count > 0)
				{
					// '09.08.2021
					cboNewTaxRegimeAY2122.Text = dtForm10IE.Rows[0]["OptedNewRegimeEarlierYear"].ToString();
					cboSection115BADAY.Text = dtForm10IE.Rows[0]["exercised_OptedoutAY"].ToString();
					mskForm10IEDate1.Text = dtForm10IE.Rows[0]["exercised_OptedoutDate"].ToString();
					txtForm10IEAckNo1.Text = dtForm10IE.Rows[0]["exercised_OptedoutAck"].ToString();
					switch (dtForm10IE.Rows[0]["CurrentAYStatus"].ToString())
					{
						case "Optingnow":
						{
							rdoOptNow.Checked = true;
							break;
						}
						case "Notopting":
						{
							rdoNotOpt.Checked = true;
							break;
						}
					}
					mskForm10IEDate.Text = dtForm10IE.Rows[0]["AckDate"].ToString();
					txtForm10IEAckNo.Text = dtForm10IE.Rows[0]["Ackno"].ToString();
				}
				// '115BAB
				TPITRMod1.strsql = "select * from Form10IFADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				var dtForm10IFA = Connect.GetTable(TPITRMod1.strsql);
				if (dtForm10IFA.Rows.Count > 0)
				{
					// '09.08.2021
					cboNewtax115BAE.Text = dtForm10IFA.Rows[0]["OptednewtaxRegime115BAE"].ToString();
					mskForm10IFADate.Text = dtForm10IFA.Rows[0]["Form10IFAAckDate"].ToString();
					txtForm10IFAAckNo.Text = dtForm10IFA.Rows[0]["Form10IFAAckno"].ToString();
				}
				else
				{
					cboNewtax115BAE.Text = "No";
				}
			}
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
			i = 0;
			// Bank Account
			TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() ?? "";
			var dtbank = Connect.GetTable(TPITRMod1.strsql);
			int loopTo = dtbank.Rows.Count - 1;
			for (i = 0; i <= loopTo; i++)
			{
				if (Strings.Len(dtbank.Rows[i]["SWIFTCode"].ToString()) > 2)
				{
					if (k >= sprBankForeign_Sheet1.RowCount - 1)
					{
						sprBankForeign_Sheet1.RowCount += 1;
					}
					sprBankForeign_Sheet1.Cells[k, 0].Text = Strings.Trim(dtbank.Rows[i]["SWIFTCode"].ToString());
					sprBankForeign_Sheet1.Cells[k, 1].Text = dtbank.Rows[i]["BankName"].ToString();
					sprBankForeign_Sheet1.Cells[k, 3].Text = dtbank.Rows[i]["AccountNumber"].ToString();
					sprBankForeign_Sheet1.Cells[k, 2].Text = dtbank.Rows[i]["CountryName"].ToString();
					k = Conversions.ToShort(k + 1);
				}
				else
				{
					if (j >= sprSchBA_Sheet1.RowCount - 1)
					{
						sprSchBA_Sheet1.RowCount += 1;
					}
					sprSchBA_Sheet1.Cells[j, 0].Text = Strings.Trim(dtbank.Rows[i]["IFSCCode"].ToString());
					sprSchBA_Sheet1.Cells[j, 1].Text = dtbank.Rows[i]["BankName"].ToString();
					sprSchBA_Sheet1.Cells[j, 2].Text = dtbank.Rows[i]["AccountNumber"].ToString();
					sprSchBA_Sheet1.Cells[j, 4].Text = dtbank.Rows[i]["AccountType"].ToString();
					if (dtbank.Rows.Count == 1)
					{
						sprSchBA_Sheet1.Cells[j, 3].Text = "Yes";
					}
					else if (string.Compare(dtbank.Rows[i]["ECS"].ToString(), "Y", false) == 0)
					{
						sprSchBA_Sheet1.Cells[j, 3].Text = "Yes";
					}
					else
					{
						sprSchBA_Sheet1.Cells[j, 3].Text = "No";
					}
					j = Conversions.ToShort(j + 1);
				}
			}
			// Company Specific Details --Bank Account Details
			// Bank Account Details - Refund Bank
			TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() ?? "";
			dtbank.Clear();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			int loopTo1 = dtbank.Rows.Count - 1;
			for (i = 0; i <= loopTo1; i++)
			{
				if (j >= sprSchBA_Sheet1.RowCount - 1)
				{
					sprSchBA_Sheet1.RowCount += 1;
				}
				sprSchBA_Sheet1.Cells[j, 0].Value = (object)Strings.Trim(dtbank.Rows[i]["IFSC"].ToString());
				sprSchBA_Sheet1.Cells[j, 1].Value = (object)dtbank.Rows[i]["BankName"].ToString();
				sprSchBA_Sheet1.Cells[j, 2].Value = (object)dtbank.Rows[i]["AccountNumber"].ToString();
				sprSchBA_Sheet1.Cells[j, 4].Text = dtbank.Rows[i]["BalanceAmount"].ToString();
				j = Conversions.ToShort(j + 1);
			}
			if (j > 0)
			{
				cboBankFlag.Text = "Yes";
			}

			// 'Partnership Details
			TPITRMod1.strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " " + "AND AY = '" + TPITRMod1.strAY.ToString() + "'";
			dtbank.Clear();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			j = 0;
			k = 0;
			if (dtbank.Rows.Count > 0)
			{
				int loopTo2 = dtbank.Rows.Count - 1;
				for (i = 0; i <= loopTo2; i++)
				{
					// Partner info
					var _with2 = dtbank;
					if (string.Compare(Strings.Trim(_with2.Rows[i]["Admitted"].ToString()), "Retired", false) != 0)
					{
						if (k >= sprMemberInfo_Sheet1.RowCount)
						{
							sprMemberInfo_Sheet1.RowCount += 1;
						}
						sprMemberInfo_Sheet1.Cells[k, 0].Text = _with2.Rows[i]["PartnerName"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 1].Text = _with2.Rows[i]["PartnerAddress"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 2].Text = _with2.Rows[i]["PartnerCity"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 3].Text = _with2.Rows[i]["PartnerState"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 4].Text = _with2.Rows[i]["PartnerPIN"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 5].Text = Conversions.ToString(Conversion.Val(_with2.Rows[i]["ProfitRatio"].ToString()) * 100d);
						sprMemberInfo_Sheet1.Cells[k, 6].Text = _with2.Rows[i]["PartnerPAN"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 7].Text = _with2.Rows[i]["LLPINO"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 8].Text = PANStatus(_with2.Rows[i]["PartnerPANstatus"].ToString());
						sprMemberInfo_Sheet1.Cells[k, 9].Text = _with2.Rows[i]["CapitalIntRate"].ToString();
						if (Conversion.Val(_with2.Rows[i]["SalaryPaid"].ToString()) > 0d)
						{
							sprMemberInfo_Sheet1.Cells[k, 10].Text = _with2.Rows[i]["SalaryPaid"].ToString();
						}
						else
						{
							sprMemberInfo_Sheet1.Cells[k, 10].Text = _with2.Rows[i]["PartnerSal"].ToString();
						}
						sprMemberInfo_Sheet1.Cells[k, 11].Text = _with2.Rows[i]["AadharNo"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 12].Text = _with2.Rows[i]["CountryName"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 13].Text = _with2.Rows[i]["ZipCode"].ToString();
						k = Conversions.ToShort(k + 1);
					}

					// Managing Company
					if (string.Compare(Strings.Trim(_with2.Rows[i]["Admitted"].ToString()), "", false) != 0)
					{
						cboMemberChange.Text = "Yes";
						if (j >= sprManagingCompany_Sheet1.RowCount)
						{
							sprManagingCompany_Sheet1.RowCount += 1;
						}
						sprManagingCompany_Sheet1.Cells[j, 0].Text = _with2.Rows[i]["PartnerName"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 1].Text = _with2.Rows[i]["Admitted"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 2].Text = _with2.Rows[i]["PartnerPAN"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 3].Text = _with2.Rows[i]["DateofAdmission"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 4].Text = string.Compare(Strings.Trim(_with2.Rows[i]["Admitted"].ToString()), "Retired", false) == 0 ? _with2.Rows[i]["SalaryPaid"].ToString() : Conversions.ToString(0);
						sprManagingCompany_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(_with2.Rows[i]["ProfitRatio"].ToString()) * 100d);
						j = Conversions.ToShort(j + 1);
					}
				}
			}
			sprManagingCompany_Change(null, null);
			sprMemberInfo_Change(null, null);

			// '(Change) AOP Config
			TPITRMod1.strsql = "Select IsAnyMemberForeignCompany,PercentageOfMember,AOPMemIncomeExceeds from " + "AOPBOIConfig where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";
			dtbank.Clear();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			if (dtbank.Rows.Count > 0)
			{
				var _with3 = dtbank.Rows[0];
				cboForeignCompany.Text = _with3["IsAnyMemberForeignCompany"].ToString();
				mskShareAOP.Text = _with3["PercentageOfMember"].ToString();
				cboIncFrmMemberOfAop.Text = Conversions.ToString(Interaction.IIf(string.Compare(_with3["AOPMemIncomeExceeds"].ToString(), "True", false) == 0, "Yes", "No"));
			}

			// '(Change) AOP Income Allocation
			TPITRMod1.strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
			dtbank.Clear();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			if (dtbank.Rows.Count > 0)
			{
				k = 0;
				j = 0;
				int loopTo3 = dtbank.Rows.Count - 1;
				for (i = 0; i <= loopTo3; i++)
				{
					if (k >= sprMemberInfo_Sheet1.RowCount)
					{
						sprMemberInfo_Sheet1.RowCount += 1;
					}
					var _with4 = dtbank;
					if (string.Compare(_with4.Rows[i]["IsCompany"].ToString(), "Retired", false) != 0 & string.Compare(_with4.Rows[i]["MemberName"].ToString(), "", false) != 0)
					{
						// Partner
						sprMemberInfo_Sheet1.Cells[k, 0].Text = _with4.Rows[i]["MemberName"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 1].Text = _with4.Rows[i]["PartnerAddress"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 2].Text = _with4.Rows[i]["PartnerCity"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 3].Text = _with4.Rows[i]["PartnerState"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 4].Text = _with4.Rows[i]["PartnerPIN"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 5].Text = _with4.Rows[i]["ProfitRatio"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 6].Text = _with4.Rows[i]["PartnerPAN"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 8].Text = _with4.Rows[i]["MemberStatus"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 10].Text = _with4.Rows[i]["Remuneration"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 7].Text = _with4.Rows[i]["LLPNo"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 9].Text = _with4.Rows[i]["IntRate"].ToString();
						sprMemberInfo_Sheet1.Cells[k, 11].Text = _with4.Rows[i]["AadharNo"].ToString();
						k = Conversions.ToShort(k + 1);
					}
					if (string.Compare(Strings.Trim(_with4.Rows[i]["IsCompany"].ToString()), "", false) != 0)
					{
						// Managing Company
						if (j >= sprManagingCompany_Sheet1.RowCount)
						{
							sprManagingCompany_Sheet1.RowCount += 1;
						}
						sprManagingCompany_Sheet1.Cells[j, 0].Text = _with4.Rows[i]["MemberName"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 1].Text = _with4.Rows[i]["IsCompany"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 2].Text = _with4.Rows[i]["PartnerPAN"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 3].Text = _with4.Rows[i]["DateofAdmission"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 4].Text = _with4.Rows[i]["Remuneration"].ToString();
						sprManagingCompany_Sheet1.Cells[j, 5].Text = _with4.Rows[i]["ProfitRatio"].ToString();
						j = Conversions.ToShort(j + 1);
					}
				}
				sprMemberInfo_Change(null, null);
			}

			// 'Unlisted Shares
			TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' "
						   + "order by RowID";
			dtbank.Clear();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			k = Conversions.ToShort(dtbank.Rows.Count - 1);
			for (j = 0; j <= (k); j = Conversions.ToShort(j + 1))
			{
				if (j >= sprUnlisted_Sheet1.RowCount - 1)
				{
					sprUnlisted_Sheet1.RowCount += 1;
				}
				var _with5 = dtbank;
				sprUnlisted_Sheet1.Cells[j, 0].Text = _with5.Rows[j]["ComName"].ToString();
				sprUnlisted_Sheet1.Cells[j, 1].Text = _with5.Rows[j]["ComType"].ToString();
				sprUnlisted_Sheet1.Cells[j, 2].Text = _with5.Rows[j]["ComPAN"].ToString();
				sprUnlisted_Sheet1.Cells[j, 3].Value = (object)_with5.Rows[j]["OP_Shares"].ToString();
				sprUnlisted_Sheet1.Cells[j, 4].Value = (object)_with5.Rows[j]["OP_CostAqu"].ToString();
				sprUnlisted_Sheet1.Cells[j, 5].Value = (object)_with5.Rows[j]["Acq_Shares"].ToString();
				sprUnlisted_Sheet1.Cells[j, 6].Value = (object)_with5.Rows[j]["Acq_Date"].ToString();
				sprUnlisted_Sheet1.Cells[j, 7].Value = (object)_with5.Rows[j]["Acq_FVPS"].ToString();
				sprUnlisted_Sheet1.Cells[j, 8].Value = (object)_with5.Rows[j]["Acq_IssuePriceShare"].ToString();
				sprUnlisted_Sheet1.Cells[j, 9].Value = (object)_with5.Rows[j]["Acq_PurchasePrice"].ToString();
				sprUnlisted_Sheet1.Cells[j, 10].Value = (object)_with5.Rows[j]["ST_Shares"].ToString();
				sprUnlisted_Sheet1.Cells[j, 11].Value = (object)_with5.Rows[j]["ST_SalesPrice"].ToString();
				sprUnlisted_Sheet1.Cells[j, 12].Value = (object)_with5.Rows[j]["CB_Shares"].ToString();
				sprUnlisted_Sheet1.Cells[j, 13].Value = (object)_with5.Rows[j]["CB_Acquisition"].ToString();
			}
			// 'Form 10 IE
			TPITRMod1.strsql = "select Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			dtbank = new DataTable();
			dtbank = Connect.GetTable(TPITRMod1.strsql);
			if (dtbank.Rows.Count > 0)
			{
				txtForm10IEAckNo.Text = dtbank.Rows[0]["Ackno"].ToString();
				mskForm10IEDate.Text = dtbank.Rows[0]["AckDate"].ToString();
				cboNewTaxRegimeAY2122.Text = dtbank.Rows[0]["NewTaxRegimeAY2122"].ToString();
				switch (dtbank.Rows[0]["CurrentAYStatus"].ToString())
				{
					case "Optingnow":
					{
						rdoOptNow.Checked = true;
						break;
					}
					case "Notopting":
					{
						rdoNotOpt.Checked = true;
						break;
					}
				}
			}
			dtbank.Dispose();
			FillAuditor_OI_Details();
			FillBalanceSheet();
			FillSchedulePL();
			FillDepreciation();
			FillExemptIncome();
			FillScheduleHP();
			FillScheduleBP();
			FillScheduleCG();
			txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[10, 12].Value)));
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
		}
	}
}

/*
 * Loads the saved return data for the current assessee and assessment year into this form's
 * controls and grids. It runs a series of SQL queries through Connect.GetTable, built from
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and reads the in-memory tables dtAssesseeInfo and
 * TPITRMod1.dtOption. Each result is copied field by field into text boxes, combo boxes, radio
 * buttons and spreadsheet sheets. Some controls are written more than once, and the later write
 * wins. Once the header, bank, member and unlisted-share data are loaded, it hands off to a fixed
 * sequence of Fill* methods for the remaining schedules.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5U_24 : Form
{
	/// <summary>
	/// Appending "" to each DataRow value turns DBNull into an empty string, so missing columns
	/// show as blank rather than failing. All Operators.CompareString calls here pass false, so
	/// they compare case-sensitively: "optingnow" would not match "Optingnow".
	/// </summary>
	private void FillFromDataBase()
	{
		// These are the next free rows in the domestic-bank sheet and the foreign-bank sheet. They
		// are short, and they are incremented inside the checked block, so going past 32767 rows
		// would throw OverflowException.
		short row = 0;
		short foreignRow = 0;
		// This is only a starting value. If Form10IEDetls holds CurrentAYStatus "Optingnow" or
		// "Notopting", the re-read near the end of the method overwrites this combo box.
		if (blnNewTaxRegime)
		{
			cboNewTaxRegime.Text = "Yes";
		}
		else
		{
			cboNewTaxRegime.Text = "No";
		}
		TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo+ " and AY='" + TPITRMod1.strAY + "'";
		DataTable table = Connect.GetTable(TPITRMod1.strsql);
		// Only the first matching row is used. If there is no row, the opt-out combo defaults to
		// "No" and the date and acknowledgement boxes are left unchanged.
		if (table.Rows.Count > 0)
		{
			cboOutNewTax.Text = table.Rows[0]["OutnewtaxRegime115BAC"]+ "";
			mskForm10IEADate.Text = table.Rows[0]["Form10IEAAckDate"]+ "";
			txtForm10IEAAckNo.Text = table.Rows[0]["Form10IEAAckno"]+ "";
		}
		else
		{
			cboOutNewTax.Text = "No";
		}
		TPITRMod1.strsql = "select * from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo+ " and AY='" + TPITRMod1.strAY + "'";
		table = Connect.GetTable(TPITRMod1.strsql);
		// There is no else branch here. When no Form10IEDetls row exists, these controls keep
		// whatever they held before.
		if (table.Rows.Count > 0)
		{
			cboNewTaxRegimeAY2122.Text = table.Rows[0]["OptedNewRegimeEarlierYear"]+ "";
			cboSection115BADAY.Text = table.Rows[0]["exercised_OptedoutAY"]+ "";
			mskForm10IEDate1.Text = table.Rows[0]["exercised_OptedoutDate"]+ "";
			txtForm10IEAckNo1.Text = table.Rows[0]["exercised_OptedoutAck"]+ "";
			string regimeStatus = table.Rows[0]["CurrentAYStatus"]+ "";
			// A status other than the two expected values leaves both radio buttons unchanged.
			if (Operators.CompareString(regimeStatus, "Optingnow", false) == 0)
			{
				rdoOptNow.Checked = true;
			}
			else if (Operators.CompareString(regimeStatus, "Notopting", false) == 0)
			{
				rdoNotOpt.Checked = true;
			}
			mskForm10IEDate.Text = table.Rows[0]["AckDate"]+ "";
			txtForm10IEAckNo.Text = table.Rows[0]["Ackno"]+ "";
		}
		TPITRMod1.strsql = "select * from Form10IFADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo+ " and AY='" + TPITRMod1.strAY + "'";
		table = Connect.GetTable(TPITRMod1.strsql);
		// This works like the Form10IEADetls block: the first row fills the controls, and with no
		// row the combo defaults to "No".
		if (table.Rows.Count > 0)
		{
			cboNewtax115BAE.Text = table.Rows[0]["OptednewtaxRegime115BAE"]+ "";
			mskForm10IFADate.Text = table.Rows[0]["Form10IFAAckDate"]+ "";
			txtForm10IFAAckNo.Text = table.Rows[0]["Form10IFAAckno"]+ "";
		}
		else
		{
			cboNewtax115BAE.Text = "No";
		}
		// When dtAssesseeInfo is empty, none of the header, status, address, representative or
		// verification fields below are touched.
		if (dtAssesseeInfo.Rows.Count > 0)
		{
			txtOrgName.Text = dtAssesseeInfo.Rows[0]["LastName"]+ "";
			string status = dtAssesseeInfo.Rows[0]["Status"]+ "";
			// Maps the stored Status onto the form's Status/SubStatus pair. For example,
			// "Unregistered Firm" becomes Firm / Partnership Firm. A status not listed leaves both
			// combos unchanged, and "Local Authority" sets only the Status combo.
			switch (status)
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
					// Interaction.IIf evaluates both branches. It uses the long default sub-status
					// only when PANSubStatus is empty; otherwise it shows PANSubStatus as stored.
					cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"]+ "", "", false) == 0, "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank", dtAssesseeInfo.Rows[0]["PANSubStatus"]+ ""));
					break;
				case "Artificial Juridical Person":
					cboStatus.Text = "Artificial juridical person";
					cboSubStatus.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["PANSubStatus"]+ "", "", false) == 0, "Other AJP", dtAssesseeInfo.Rows[0]["PANSubStatus"]+ ""));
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
					// Only the two exact sub-status strings below are recognised. Any other value,
					// including an empty one, falls back to "Any Other AOP/BOI".
					string subStatus = dtAssesseeInfo.Rows[0]["PANSubStatus"]+ "";
					if (Operators.CompareString(subStatus, "Trust other than trust eligible to file return in ITR-7", false) == 0)
					{
						cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
					}
					else if (Operators.CompareString(subStatus, "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank", false) == 0)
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
					cboStatus.Text = "AOP/BOI";
					cboSubStatus.Text = dtAssesseeInfo.Rows[0]["PANSubStatus"]+ "";
					break;
			}
			txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"]+ "";
			mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"]+ "";
			mskDateofBusCommencement.Text = dtAssesseeInfo.Rows[0]["DOC"]+ "";
			cboFPI.Text = dtAssesseeInfo.Rows[0]["FPIApplicable"]+ "";
			txtSEBIRegNo.Text = dtAssesseeInfo.Rows[0]["SEBIRegNo"]+ "";
			txtLEINumber.Text = dtAssesseeInfo.Rows[0]["LEINumber"]+ "";
			mskLEIDate.Text = dtAssesseeInfo.Rows[0]["LEIDate"]+ "";
			// An empty or "False" ResAddressFlag selects the PA* address columns. Any other value,
			// such as "True", selects the RA* columns.
			if (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"]+ "", "", false) == 0 || Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"]+ "", "False", false) == 0)
			{
				txtAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"]+ "";
				txtAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"]+ "";
				txtAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"]+ "";
				txtAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"]+ "";
				txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"]+ "";
				txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"]+ "";
				cboState.Text = dtAssesseeInfo.Rows[0]["PAState"]+ "";
				txtSTDCode.Text = dtAssesseeInfo.Rows[0]["PASTDCode"]+ "";
				txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["PAPhone"]+ "";
			}
			else
			{
				txtAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"]+ "";
				txtAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"]+ "";
				txtAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"]+ "";
				txtAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"]+ "";
				txtCity.Text = dtAssesseeInfo.Rows[0]["RATown"]+ "";
				txtPIN.Text = dtAssesseeInfo.Rows[0]["RAPin"]+ "";
				cboState.Text = dtAssesseeInfo.Rows[0]["RAState"]+ "";
				txtSTDCode.Text = dtAssesseeInfo.Rows[0]["RASTDCode"]+ "";
				txtPhoneNo.Text = dtAssesseeInfo.Rows[0]["RAPhone"]+ "";
			}
			txtLLPIN.Text = dtAssesseeInfo.Rows[0]["TrustReg"]+ "";
			// The country is always set to India, whatever address columns were used.
			cboCountry.Text = "India";
			txtZipCode.Text = dtAssesseeInfo.Rows[0]["ZipCode"]+ "";
			txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"]+ "";
			txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"]+ "";
			txtEmail1.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eFileMail"]+ "");
			txtEmail2.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["eMail2"]+ "");
			cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"]+ "";
			// Only the exact string "True" turns the representative flag on. When it is "No", the
			// representative name, address and PAN boxes are not cleared.
			if (Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"]+ "", "True", false) == 0)
			{
				cboAsseseeRepFlg.Text = "Yes";
				txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"]+ "";
				txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"]+ "";
				mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"]+ "";
			}
			else
			{
				cboAsseseeRepFlg.Text = "No";
			}
			txtFullName.Text = dtAssesseeInfo.Rows[0]["AuthName"]+ "";
			txtFatherName.Text = dtAssesseeInfo.Rows[0]["AuthFName"]+ "";
			txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"]+ "";
			// The place of filing always comes from PATown, even when the RA* address branch was
			// chosen above.
			txtFormPlace.Text = dtAssesseeInfo.Rows[0]["PATown"]+ "";
			// The verification date is today's date, not a stored value. For example, 5 March of a
			// given year shows as 05/03 followed by the year.
			mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
			cboCapacity.Text = dtAssesseeInfo.Rows[0]["AuthCap"]+ "";
		}
		if (TPITRMod1.dtOption.Rows.Count > 0)
		{
			// DataTable.Select takes a filter expression. Only the first matching TRPID or TRPName
			// row is used, and a missing key leaves its text box unchanged.
			if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0)
			{
				txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"]+ "";
			}
			if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0)
			{
				txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"]+ "";
			}
		}
		// Inside this block, integer arithmetic and the (short) casts throw OverflowException
		// instead of wrapping. The loop counter i is a field shared with the rest of the class,
		// not a local variable.
		checked
		{
			i = 0;
			TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "";
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastBank = dataTable.Rows.Count - 1;
			for (i = 0; i <= lastBank; i++)
			{
				// A SWIFT code longer than 2 characters routes the account to the foreign-bank
				// sheet; all other accounts go to the domestic sheet. The continue statement skips
				// the domestic handling below.
				if (Strings.Len(dataTable.Rows[i]["SWIFTCode"]+ "") > 2)
				{
					// A row is added when the write position reaches the sheet's last row, so a
					// blank row stays after the data. For example, with RowCount 3, writing row 2
					// first raises RowCount to 4. If the sheet starts with 0 rows, there is no
					// trailing blank row.
					if (foreignRow >= sprBankForeign_Sheet1.RowCount - 1)
					{
						sprBankForeign_Sheet1.RowCount += 1;
					}
					sprBankForeign_Sheet1.Cells[foreignRow, 0].Text = Strings.Trim(dataTable.Rows[i]["SWIFTCode"]+ "");
					sprBankForeign_Sheet1.Cells[foreignRow, 1].Text = dataTable.Rows[i]["BankName"]+ "";
					sprBankForeign_Sheet1.Cells[foreignRow, 3].Text = dataTable.Rows[i]["AccountNumber"]+ "";
					sprBankForeign_Sheet1.Cells[foreignRow, 2].Text = dataTable.Rows[i]["CountryName"]+ "";
					foreignRow = (short)(foreignRow + 1);
					continue;
				}
				if (row >= sprSchBA_Sheet1.RowCount - 1)
				{
					sprSchBA_Sheet1.RowCount += 1;
				}
				sprSchBA_Sheet1.Cells[row, 0].Text = Strings.Trim(dataTable.Rows[i]["IFSCCode"]+ "");
				sprSchBA_Sheet1.Cells[row, 1].Text = dataTable.Rows[i]["BankName"]+ "";
				sprSchBA_Sheet1.Cells[row, 2].Text = dataTable.Rows[i]["AccountNumber"]+ "";
				sprSchBA_Sheet1.Cells[row, 4].Text = dataTable.Rows[i]["AccountType"]+ "";
				// With exactly one bank record, that account is marked "Yes" whatever its ECS
				// value. With several, only ECS exactly "Y" gives "Yes".
				if (dataTable.Rows.Count == 1)
				{
					sprSchBA_Sheet1.Cells[row, 3].Text = "Yes";
				}
				else if (Operators.CompareString(dataTable.Rows[i]["ECS"]+ "", "Y", false) == 0)
				{
					sprSchBA_Sheet1.Cells[row, 3].Text = "Yes";
				}
				else
				{
					sprSchBA_Sheet1.Cells[row, 3].Text = "No";
				}
				row = (short)(row + 1);
			}
			// SchBBank accounts are appended to the same sheet, continuing from the row counter
			// left by the Bank loop, so they follow the domestic accounts.
			TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "";
			dataTable.Clear();
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastSchBBank = dataTable.Rows.Count - 1;
			for (i = 0; i <= lastSchBBank; i++)
			{
				if (row >= sprSchBA_Sheet1.RowCount - 1)
				{
					sprSchBA_Sheet1.RowCount += 1;
				}
				sprSchBA_Sheet1.Cells[row, 0].Value = Strings.Trim(dataTable.Rows[i]["IFSC"]+ "");
				sprSchBA_Sheet1.Cells[row, 1].Value = dataTable.Rows[i]["BankName"]+ "";
				sprSchBA_Sheet1.Cells[row, 2].Value = dataTable.Rows[i]["AccountNumber"]+ "";
				sprSchBA_Sheet1.Cells[row, 4].Text = dataTable.Rows[i]["BalanceAmount"]+ "";
				row = (short)(row + 1);
			}
			// Foreign accounts do not count toward this flag. Nothing here sets it to "No" when no
			// rows were loaded.
			if (row > 0)
			{
				cboBankFlag.Text = "Yes";
			}
			TPITRMod1.strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + Conversions.ToString(TPITRMod1.strAY) + "'";
			dataTable.Clear();
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// changeRow tracks the next row of the member-change sheet. row is reset so members
			// start at the top of the member sheet.
			short changeRow = 0;
			row = 0;
			if (dataTable.Rows.Count > 0)
			{
				int lastPartner = dataTable.Rows.Count - 1;
				for (i = 0; i <= lastPartner; i++)
				{
					// Every partner not marked "Retired" is listed as a current member. This sheet
					// grows only when the row is already at RowCount, so no blank row is kept
					// after the data.
					if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["Admitted"]+ ""), "Retired", false) != 0)
					{
						if (row >= sprMemberInfo_Sheet1.RowCount)
						{
							sprMemberInfo_Sheet1.RowCount += 1;
						}
						sprMemberInfo_Sheet1.Cells[row, 0].Text = dataTable.Rows[i]["PartnerName"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 1].Text = dataTable.Rows[i]["PartnerAddress"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 2].Text = dataTable.Rows[i]["PartnerCity"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 3].Text = dataTable.Rows[i]["PartnerState"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 4].Text = dataTable.Rows[i]["PartnerPIN"]+ "";
						// Conversion.Val reads the leading number and yields 0 for non-numeric
						// text. A stored ratio of 0.25 is shown as 25.
						sprMemberInfo_Sheet1.Cells[row, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["ProfitRatio"]+ "") * 100.0);
						sprMemberInfo_Sheet1.Cells[row, 6].Text = dataTable.Rows[i]["PartnerPAN"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 7].Text = dataTable.Rows[i]["LLPINO"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 8].Text = PANStatus(dataTable.Rows[i]["PartnerPANstatus"]+ "");
						sprMemberInfo_Sheet1.Cells[row, 9].Text = dataTable.Rows[i]["CapitalIntRate"]+ "";
						// SalaryPaid is shown when it is positive; otherwise PartnerSal is used.
						if (Conversion.Val(dataTable.Rows[i]["SalaryPaid"]+ "") > 0.0)
						{
							sprMemberInfo_Sheet1.Cells[row, 10].Text = dataTable.Rows[i]["SalaryPaid"]+ "";
						}
						else
						{
							sprMemberInfo_Sheet1.Cells[row, 10].Text = dataTable.Rows[i]["PartnerSal"]+ "";
						}
						sprMemberInfo_Sheet1.Cells[row, 11].Text = dataTable.Rows[i]["AadharNo"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 12].Text = dataTable.Rows[i]["CountryName"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 13].Text = dataTable.Rows[i]["ZipCode"]+ "";
						row = (short)(row + 1);
					}
					// Any non-blank Admitted value, including "Retired", records a membership
					// change and sets the change flag. A retired partner therefore appears only in
					// the change sheet, while an admitted one appears in both sheets.
					if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["Admitted"]+ ""), "", false) != 0)
					{
						cboMemberChange.Text = "Yes";
						if (changeRow >= sprManagingCompany_Sheet1.RowCount)
						{
							sprManagingCompany_Sheet1.RowCount += 1;
						}
						sprManagingCompany_Sheet1.Cells[changeRow, 0].Text = dataTable.Rows[i]["PartnerName"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 1].Text = dataTable.Rows[i]["Admitted"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 2].Text = dataTable.Rows[i]["PartnerPAN"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 3].Text = dataTable.Rows[i]["DateofAdmission"]+ "";
						// Only retired partners carry their SalaryPaid into the change sheet; all
						// others get 0.
						if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["Admitted"]+ ""), "Retired", false) == 0)
						{
							sprManagingCompany_Sheet1.Cells[changeRow, 4].Text = dataTable.Rows[i]["SalaryPaid"]+ "";
						}
						else
						{
							sprManagingCompany_Sheet1.Cells[changeRow, 4].Text = Conversions.ToString(0);
						}
						sprManagingCompany_Sheet1.Cells[changeRow, 5].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["ProfitRatio"]+ "") * 100.0);
						changeRow = (short)(changeRow + 1);
					}
				}
			}
			// The two sheet change handlers are called directly with null sender and args so that
			// their processing runs over the freshly loaded rows. Those handlers must accept null
			// arguments.
			sprManagingCompany_Change(null, null);
			sprMemberInfo_Change(null, null);
			TPITRMod1.strsql = "Select IsAnyMemberForeignCompany,PercentageOfMember,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + Conversions.ToString(TPITRMod1.strAY) + "'";
			dataTable.Clear();
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				cboForeignCompany.Text = dataTable.Rows[0]["IsAnyMemberForeignCompany"]+ "";
				mskShareAOP.Text = dataTable.Rows[0]["PercentageOfMember"]+ "";
				// Only the exact string "True" gives "Yes"; any other value, including empty,
				// gives "No".
				cboIncFrmMemberOfAop.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dataTable.Rows[0]["AOPMemIncomeExceeds"]+ "", "True", false) == 0, "Yes", "No"));
			}
			TPITRMod1.strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + Conversions.ToString(TPITRMod1.strAY) + "'";
			dataTable.Clear();
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				// Both counters restart at 0, so these rows overwrite the partner rows at the same
				// positions in both sheets.
				row = 0;
				changeRow = 0;
				int lastMember = dataTable.Rows.Count - 1;
				for (i = 0; i <= lastMember; i++)
				{
					// The row check happens before the filter below, so a skipped record can still
					// add a row to the sheet.
					if (row >= sprMemberInfo_Sheet1.RowCount)
					{
						sprMemberInfo_Sheet1.RowCount += 1;
					}
					// Records whose IsCompany is "Retired" or whose MemberName is blank are left
					// out of the member sheet. The non-short-circuit & evaluates both comparisons
					// every time.
					if (Operators.CompareString(dataTable.Rows[i]["IsCompany"]+ "", "Retired", false) != 0 & Operators.CompareString(dataTable.Rows[i]["MemberName"]+ "", "", false) != 0)
					{
						sprMemberInfo_Sheet1.Cells[row, 0].Text = dataTable.Rows[i]["MemberName"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 1].Text = dataTable.Rows[i]["PartnerAddress"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 2].Text = dataTable.Rows[i]["PartnerCity"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 3].Text = dataTable.Rows[i]["PartnerState"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 4].Text = dataTable.Rows[i]["PartnerPIN"]+ "";
						// Here ProfitRatio is shown as stored, while the change sheet below
						// multiplies it by 100.
						sprMemberInfo_Sheet1.Cells[row, 5].Text = dataTable.Rows[i]["ProfitRatio"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 6].Text = dataTable.Rows[i]["PartnerPAN"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 8].Text = dataTable.Rows[i]["MemberStatus"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 10].Text = dataTable.Rows[i]["Remuneration"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 7].Text = dataTable.Rows[i]["LLPNo"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 9].Text = dataTable.Rows[i]["IntRate"]+ "";
						sprMemberInfo_Sheet1.Cells[row, 11].Text = dataTable.Rows[i]["AadharNo"]+ "";
						row = (short)(row + 1);
					}
					// Any record with a non-blank IsCompany, including "Retired", is also written
					// to the change sheet.
					if (Operators.CompareString(Strings.Trim(dataTable.Rows[i]["IsCompany"]+ ""), "", false) != 0)
					{
						if (changeRow >= sprManagingCompany_Sheet1.RowCount)
						{
							sprManagingCompany_Sheet1.RowCount += 1;
						}
						sprManagingCompany_Sheet1.Cells[changeRow, 0].Text = dataTable.Rows[i]["MemberName"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 1].Text = dataTable.Rows[i]["IsCompany"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 2].Text = dataTable.Rows[i]["DateofAdmission"]+ "";
						sprManagingCompany_Sheet1.Cells[changeRow, 3].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[i]["ProfitRatio"]+ "") * 100.0);
						changeRow = (short)(changeRow + 1);
					}
				}
				sprMemberInfo_Change(null, null);
			}
			TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' order by RowID";
			dataTable.Clear();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With no rows this becomes -1 and the loop is skipped. The loop counter row is used
			// both as the sheet row and the DataTable row index.
			short lastShare = (short)(dataTable.Rows.Count - 1);
			for (row = 0; row <= lastShare; row = (short)(row + 1))
			{
				if (row >= sprUnlisted_Sheet1.RowCount - 1)
				{
					sprUnlisted_Sheet1.RowCount += 1;
				}
				sprUnlisted_Sheet1.Cells[row, 0].Text = dataTable.Rows[row]["ComName"]+ "";
				sprUnlisted_Sheet1.Cells[row, 1].Text = dataTable.Rows[row]["ComType"]+ "";
				sprUnlisted_Sheet1.Cells[row, 2].Text = dataTable.Rows[row]["ComPAN"]+ "";
				sprUnlisted_Sheet1.Cells[row, 3].Value = dataTable.Rows[row]["OP_Shares"]+ "";
				sprUnlisted_Sheet1.Cells[row, 4].Value = dataTable.Rows[row]["OP_CostAqu"]+ "";
				sprUnlisted_Sheet1.Cells[row, 5].Value = dataTable.Rows[row]["Acq_Shares"]+ "";
				sprUnlisted_Sheet1.Cells[row, 6].Value = dataTable.Rows[row]["Acq_Date"]+ "";
				sprUnlisted_Sheet1.Cells[row, 7].Value = dataTable.Rows[row]["Acq_FVPS"]+ "";
				sprUnlisted_Sheet1.Cells[row, 8].Value = dataTable.Rows[row]["Acq_IssuePriceShare"]+ "";
				sprUnlisted_Sheet1.Cells[row, 9].Value = dataTable.Rows[row]["Acq_PurchasePrice"]+ "";
				sprUnlisted_Sheet1.Cells[row, 10].Value = dataTable.Rows[row]["ST_Shares"]+ "";
				sprUnlisted_Sheet1.Cells[row, 11].Value = dataTable.Rows[row]["ST_SalesPrice"]+ "";
				sprUnlisted_Sheet1.Cells[row, 12].Value = dataTable.Rows[row]["CB_Shares"]+ "";
				sprUnlisted_Sheet1.Cells[row, 13].Value = dataTable.Rows[row]["CB_Acquisition"]+ "";
			}
			// Form10IEDetls is read again. Its acknowledgement values and regime status overwrite
			// what was set at the start of the method, and NewTaxRegimeAY2122 replaces the
			// OptedNewRegimeEarlierYear value in that combo box.
			TPITRMod1.strsql = "select Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus from Form10IEDetls where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				txtForm10IEAckNo.Text = dataTable.Rows[0]["Ackno"]+ "";
				mskForm10IEDate.Text = dataTable.Rows[0]["AckDate"]+ "";
				cboNewTaxRegimeAY2122.Text = dataTable.Rows[0]["NewTaxRegimeAY2122"]+ "";
				string currentStatus = dataTable.Rows[0]["CurrentAYStatus"]+ "";
				// This is the final setting of cboNewTaxRegime and the radio buttons. Any other
				// status keeps the values set earlier.
				if (Operators.CompareString(currentStatus, "Optingnow", false) == 0)
				{
					rdoOptNow.Checked = true;
					cboNewTaxRegime.Text = "Yes";
				}
				else if (Operators.CompareString(currentStatus, "Notopting", false) == 0)
				{
					rdoNotOpt.Checked = true;
					cboNewTaxRegime.Text = "No";
				}
			}
			dataTable.Dispose();
			// The remaining schedules are loaded in this fixed order. Each call reads and writes
			// its own controls after the header and member data above are in place.
			FillAuditor_OI_Details();
			FillBalanceSheet();
			FillSchedulePL();
			FillDepreciation();
			FillExemptIncome();
			FillScheduleHP();
			FillScheduleBP();
			FillScheduleCG();
			FillScheduleOS();
			// The decision uses the blnNewTaxRegime field, not the combo box that may have been
			// changed just above.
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
			FillITRU();
		}
	}
}

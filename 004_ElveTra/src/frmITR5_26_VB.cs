/*
 * Loads one assessee's saved data into this return form. FillFromDataBase first copies the single
 * assessee row in dtAssesseeInfo into the header, status, address, contact and verification
 * controls. It then runs per-assessee and per-year queries through Connect.GetTable, building each
 * query in the shared TPITRMod1.strsql from intAssesseeNo and strAY, and uses the results to fill
 * the option combos, bank, member and unlisted-share sheets. It ends by calling the schedule fill
 * methods in a fixed order. The order matters: the Q48 branches read the status text set earlier,
 * and the total capital gain is read only after FillScheduleCG has run.
 */
#pragma warning disable CS0162 // #warning dırektıfı erişilemeyen kod algılandı
#pragma warning disable CS0109 // "new" anahtar sözcüğü, değiştirmediğinden bildirim üzerindeki etkiyi gerçekleştirmez
#pragma warning disable CA2200
#pragma warning disable CA2213
#pragma warning disable CA1806
#pragma warning disable CA1416
#pragma warning disable CA1859
#pragma warning disable CS8618
#pragma warning disable CA1050
using ElvaTec;
using FarPoint.Win.Spread;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_26 : System.Windows.Forms.Form
{
	#region  fill from Database 
	/// <summary>
	/// Fills the form in one pass and returns nothing. Sheets grow a row at a time as records
	/// arrive. The shared field i is the loop counter in most loops, so any code that reads i after
	/// this call sees the last loop's value.
	/// </summary>
	private  void FillFromDataBase()
	{
		// b counts rows written to the foreign bank sheet. z counts domestic and inactive bank
		// rows, then serves again as the row index for unlisted shares.
		short b;
		short z;
		// blnNewTaxRegime also decides near the end whether FillDonations is called.
		if (blnNewTaxRegime)
		{
			this.cboNewTaxRegime.Text = "Yes";
		}
		else
		{
			this.cboNewTaxRegime.Text = "No";
		}

		// These combos start empty and are set again only when the queries below find a row.
		// cboOutNewTax and cboNewtax115BAE fall back to "No" in some cases.
		this.cbo1.Text = "";
		this.cbo2.Text = "";
		this.cbo3.Text = "";
		this.cboSection115BADAY.Text = "";
		this.cboNewtax115BAE.Text = "";
		this.cboOutNewTax.Text = "";

		b = 0;
		z = 0;

		// Only the first assessee row is read. With no row, this whole block is skipped and these
		// controls keep their current text, but every query after it still runs.
		if (dtAssesseeInfo.Rows.Count > 0)
		{
			// 6. Name of Org
			this.txtOrgName.Text = dtAssesseeInfo.Rows[0]["LastName"].ToString();
			// 8. Status
			string switchValue = dtAssesseeInfo.Rows[0]["Status"].ToString();
			// Each comparison is an exact, case-sensitive match, and the ?? "" on the literals
			// changes nothing. A status that matches no branch leaves both status combos
			// untouched. For example, "Professional Firm" gives Firm / Partnership Firm.
			if ((switchValue ?? "") == ("Firm" ?? "") || (switchValue ?? "") == ("Professional Firm" ?? "") || (switchValue ?? "") == ("Unregistered Firm" ?? ""))
			{
				this.cboStatus.Text = "Firm";
				this.cboSubStatus.Text = "Partnership Firm";
			}
			else if ((switchValue ?? "") == ("Limited Liability Firm" ?? ""))
			{
				this.cboStatus.Text = "Firm";
				this.cboSubStatus.Text = "Limited Liability Partnership";
			}
			else if ((switchValue ?? "") == ("Co-operative Society" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				this.cboSubStatus.Text = "Cooperative Society";
			}
			else if ((switchValue ?? "") == ("Society Regd under Societies Regd Act" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				this.cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
			}
			else if ((switchValue ?? "") == ("Co-operative Bank" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				// Interaction.IIf evaluates both arguments before choosing. The stored
				// PANSubStatus is used unless it is empty, in which case the default wording is
				// used.
				this.cboSubStatus.Text = Conversions.ToString(Interaction.IIf(this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString() == "", "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank", this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
			}
			else if ((switchValue ?? "") == ("Artificial Juridical Person" ?? ""))
			{
				this.cboStatus.Text = "Artificial juridical person";
				this.cboSubStatus.Text = Conversions.ToString(Interaction.IIf(this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString() == "", "Other AJP", this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString()));
			}
			else if ((switchValue ?? "") == ("Local Authority" ?? ""))
			{
				// No sub-status is set for this case, so cboSubStatus keeps whatever text it
				// already holds.
				this.cboStatus.Text = "Local authority";
			}
			else if ((switchValue ?? "") == ("Trust/Institution Regd u/s 12A" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				this.cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
			}
			else if ((switchValue ?? "") == ("AOP" ?? "") || (switchValue ?? "") == ("BOI" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				// Three stored sub-status spellings are rewritten to the form's wording, and any
				// other value is copied unchanged. An empty PANSubStatus here gives an empty
				// sub-status.
				switch (this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString() ?? "")
				{
					case "Trust other than trust eligible to file return in ITR-7":
					{
						this.cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
						break;
					}
					case "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank":
					{
						this.cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
						break;
					}
					case "Society Registered under Societies Registration Act":
					{
						this.cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
						break;
					}
					default:
					{
						this.cboSubStatus.Text = this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
						break;
					}
				}
			}
			else if ((switchValue ?? "") == ("AOP(Trust)" ?? ""))
			{
				this.cboStatus.Text = "AOP/BOI";
				this.cboSubStatus.Text = this.dtAssesseeInfo.Rows[0]["PANSubStatus"].ToString();
			}

			// 9. PAN
			this.txtPAN.Text = this.dtAssesseeInfo.Rows[0]["PAN"].ToString();
			// 10. DOB
			this.mskDOB.Text = this.dtAssesseeInfo.Rows[0]["DOB"].ToString();
			// 11. Date of Commencement of Business/Occupation/Profession
			this.mskDateofBusCommencement.Text = this.dtAssesseeInfo.Rows[0]["DOC"].ToString();
			// 34. FPI
			this.cboFPI.Text = this.dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString();
			// 35.SEBI
			this.txtSEBIRegNo.Text = this.dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
			this.txtLEINumber.Text = this.dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
			
			this.mskLEIDate.Text = this.dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
			
			// The permanent-address (PA) columns are used when ResAddressFlag is empty or exactly
			// "False". Any other value, including "True", selects the residential (RA) columns.
			// The | operator evaluates both sides.
			if ((this.dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString() == "" | this.dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString() == "False"))
			{
				this.txtAddress1.Text = this.dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
				this.txtAddress2.Text = this.dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
				this.txtAddress3.Text = this.dtAssesseeInfo.Rows[0]["PARoad"].ToString();
				this.txtAddress4.Text = this.dtAssesseeInfo.Rows[0]["PAArea"].ToString();
				this.txtCity.Text = this.dtAssesseeInfo.Rows[0]["PATown"].ToString();
				this.txtPIN.Text = this.dtAssesseeInfo.Rows[0]["PAPin"].ToString();
				this.cboState.Text = this.dtAssesseeInfo.Rows[0]["PAState"].ToString();
				this.txtSTDCode.Text = this.dtAssesseeInfo.Rows[0]["PASTDCode"].ToString();
				this.txtPhoneNo.Text = this.dtAssesseeInfo.Rows[0]["PAPhone"].ToString();
			}
			else
			{
				this.txtAddress1.Text = this.dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
				this.txtAddress2.Text = this.dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
				this.txtAddress3.Text = this.dtAssesseeInfo.Rows[0]["RARoad"].ToString();
				this.txtAddress4.Text = this.dtAssesseeInfo.Rows[0]["RAArea"].ToString();
				this.txtCity.Text = this.dtAssesseeInfo.Rows[0]["RATown"].ToString();
				this.txtPIN.Text = this.dtAssesseeInfo.Rows[0]["RAPin"].ToString();
				this.cboState.Text = this.dtAssesseeInfo.Rows[0]["RAState"].ToString();
				this.txtSTDCode.Text = this.dtAssesseeInfo.Rows[0]["RASTDCode"].ToString();
				this.txtPhoneNo.Text = this.dtAssesseeInfo.Rows[0]["RAPhone"].ToString();
			}
			// ZipCode comes from the same column whichever address branch was taken.
			this.txtZipCode.Text = this.dtAssesseeInfo.Rows[0]["ZipCode"].ToString();

			this.txtMobileNo1.Text = this.dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
			// Conversion.Val reads the leading numeric part of the text. The code box is filled
			// only when that value is positive, so an empty or non-numeric mobile number leaves it
			// as it was.
			if (Conversion.Val(this.txtMobileNo1.Text) > 0.0)
			{
				this.txtCountryCodeMobileNo1.Text = "91";
			}
			// The e-filing mail address passes through TPITRMod1.TrimSpaces, while the second
			// email at 177 is copied as stored.
			this.txtEmail1.Text = TPITRMod1.TrimSpaces(this.dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
			this.cboCountry.Text = "India";

			this.txtMobileNo2.Text = this.dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
			if (Conversion.Val(this.txtMobileNo2.Text) > 0.0)
			{
				this.txtCountryCodeMobileNo2.Text = "91";
			}
			this.txtEmail2.Text = this.dtAssesseeInfo.Rows[0]["eMail2"].ToString();


			// The secondary address selector defaults to index 0. It becomes 1 only when the
			// residential flat, area, town and state are all non-empty; otherwise the secondary
			// boxes are filled from the PA columns.
			this.cboSecAdd.SelectedIndex = 0;
			if ((this.dtAssesseeInfo.Rows[0]["RAFlat"].ToString() != "" & this.dtAssesseeInfo.Rows[0]["RAArea"].ToString() != "" & this.dtAssesseeInfo.Rows[0]["RATown"].ToString() != "" & this.dtAssesseeInfo.Rows[0]["RAState"].ToString() != ""))
			{
				// 12 Flat/Door/Block No.
				this.txtSecAddress1.Text = this.dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
				this.txtSecAddress2.Text = this.dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
				this.txtSecAddress3.Text = this.dtAssesseeInfo.Rows[0]["RARoad"].ToString();
				this.txtSecAddress4.Text = this.dtAssesseeInfo.Rows[0]["RAArea"].ToString();
				this.txtCity1.Text = this.dtAssesseeInfo.Rows[0]["RATown"].ToString();
				this.txtPIN1.Text = this.dtAssesseeInfo.Rows[0]["RAPin"].ToString();
				this.cboState1.Text = this.dtAssesseeInfo.Rows[0]["RAState"].ToString();
				this.txtZipCode1.Text = this.dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
				// CompareString with false is a binary compare against the empty string after
				// trimming, so a blank or whitespace-only country becomes "India".
				if (Operators.CompareString(Strings.Trim(this.dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
				{
					this.cboCountry1.Text = this.dtAssesseeInfo.Rows[0]["CountryName"].ToString();
				}
				else
				{
					this.cboCountry1.Text = "India";
				}
				this.cboSecAdd.SelectedIndex = 1;
			}
			else
			{
				// 12 Flat/Door/Block No.
				this.txtSecAddress1.Text = this.dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
				this.txtSecAddress2.Text = this.dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
				this.txtSecAddress3.Text = this.dtAssesseeInfo.Rows[0]["PARoad"].ToString();
				this.txtSecAddress4.Text = this.dtAssesseeInfo.Rows[0]["PAArea"].ToString();
				this.txtCity1.Text = this.dtAssesseeInfo.Rows[0]["PATown"].ToString();
				this.txtPIN1.Text = this.dtAssesseeInfo.Rows[0]["PAPin"].ToString();
				this.cboState1.Text = this.dtAssesseeInfo.Rows[0]["PAState"].ToString();
				this.txtZipCode1.Text = this.dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
				if (Operators.CompareString(Strings.Trim(this.dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
				{
					this.cboCountry1.Text = this.dtAssesseeInfo.Rows[0]["CountryName"].ToString();
				}
				else
				{
					this.cboCountry1.Text = "India";
				}
			}

			// The LLPIN box is filled from the TrustReg column.
			this.txtLLPIN.Text = this.dtAssesseeInfo.Rows[0]["TrustReg"].ToString();
			this.cboResStatus.Text = this.dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
			// Only an exact, case-sensitive "True" turns the representative flag on and loads the
			// representative fields. Otherwise those fields are left as they were.
			if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
			{
				this.cboAsseseeRepFlg.Text = "Yes";
				this.txtReprName.Text = this.dtAssesseeInfo.Rows[0]["RepName"].ToString();
				this.txtReprEmail.Text = this.dtAssesseeInfo.Rows[0]["RepEmailID"].ToString();
				this.txtReprContNo.Text = this.dtAssesseeInfo.Rows[0]["RepMobNo"].ToString();
				if (Conversion.Val(this.txtReprContNo.Text) > 0.0)
				{
					this.txtRepCCode.Text = "91";
				}
			}
			else
			{
				this.cboAsseseeRepFlg.Text = "No";
			}
			//Verification Name
			this.txtFullName.Text = this.dtAssesseeInfo.Rows[0]["AuthName"].ToString();
			this.txtFatherName.Text = this.dtAssesseeInfo.Rows[0]["AuthFName"].ToString();
			this.txtVerificationPAN.Text = this.dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
			this.txtFormPlace.Text = this.dtAssesseeInfo.Rows[0]["PATown"].ToString();
			// The verification date is today's date in dd/MM/yyyy, not a stored value.
			this.mskFormDate.Text = Strings.Format(System.DateTime.Now.Date, "dd/MM/yyyy");
			this.cboCapacity.Text = this.dtAssesseeInfo.Rows[0]["AuthCap"].ToString();
		}
		// Q48 Details
		if (!Strings.UCase(this.cboSubStatus.Text).Contains("COOPERATIVE") && (Strings.UCase(this.cboStatus.Text).Contains("AOP/BOI") | this.cboStatus.Text.Contains("Artificial juridical person")))
		{
			TPITRMod1.strsql = "select * from Form10IEADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable t10IEA = Connect.GetTable(TPITRMod1.strsql);
			if (t10IEA.Rows.Count > 0)
			{
				// Only Yes, No and NA are copied. Any other stored value leaves cboOutNewTax as
				// cleared above. A found row also sets cboIsBusinessIncome to Yes.
				switch (t10IEA.Rows[0]["OutnewtaxRegime115BAC"].ToString())
				{
					case "Yes":
						cboOutNewTax.Text = "Yes";
						break;
					case "No":
						cboOutNewTax.Text = "No";
						break;
					case "NA":
						cboOutNewTax.Text = "NA";
						break;
				}
				cboAY1.Text = t10IEA.Rows[0]["cboAY1"].ToString();
				txtForm10IEAAckNo.Text = t10IEA.Rows[0]["Form10IEAAckno"].ToString();
				cboAY2.Text = t10IEA.Rows[0]["cboAY2"].ToString();
				cbo1.Text = t10IEA.Rows[0]["OutnewtaxRegime115BAC1"].ToString();
				txtForm10IEAAckNo1.Text = t10IEA.Rows[0]["Form10IEAAckno1"].ToString();
				cbo2.Text = t10IEA.Rows[0]["OutnewtaxRegime115BAC2"].ToString();
				mskForm10IEADate2.Text = t10IEA.Rows[0]["Form10IEAAckDate2"].ToString();
				txtForm10IEAAckNo2.Text = t10IEA.Rows[0]["Form10IEAAckno2"].ToString();
				cbo3.Text = t10IEA.Rows[0]["OutnewtaxRegime115BAC3"].ToString();
				mskForm10IEADate3.Text = t10IEA.Rows[0]["Form10IEAAckDate3"].ToString();
				txtForm10IEAAckNo3.Text = t10IEA.Rows[0]["Form10IEAAckno3"].ToString();
				cboIsBusinessIncome.Text = "Yes";
			}
			else
			{
				cboOutNewTax.Text = "No";
			}
		}
		// The sub-status is upper-cased, so "Cooperative Society" and "Cooperative Bank …" both
		// match, while a hyphenated "Co-operative" would not. Because 249 requires the opposite,
		// at most one of the two blocks runs.
		if (Strings.UCase(this.cboSubStatus.Text).Contains("COOPERATIVE"))
		{
			TPITRMod1.strsql = "select * from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable t10IE = Connect.GetTable(TPITRMod1.strsql);
			if (t10IE.Rows.Count > 0)
			{
				cboNewTaxRegimeAY2122.Text = t10IE.Rows[0]["OptedNewRegimeEarlierYear"].ToString();
				this.cboSection115BADAY.Text = t10IE.Rows[0]["exercised_OptedoutAY"].ToString();
				this.mskForm10IEDate1.Text = t10IE.Rows[0]["exercised_OptedoutDate"].ToString();
				this.txtForm10IEAckNo1.Text = t10IE.Rows[0]["exercised_OptedoutAck"].ToString();
				// The radio buttons are set only for these two exact strings. Any other value
				// leaves both unchanged.
				switch (t10IE.Rows[0]["CurrentAYStatus"].ToString())
				{
					case "Optingnow":
						this.rdoOptNow.Checked = true;
						break;
					case "Notopting":
						this.rdoNotOpt.Checked = true;
						break;
				}
				this.mskForm10IEDate.Text = t10IE.Rows[0]["AckDate"].ToString();
				this.txtForm10IEAckNo.Text = t10IE.Rows[0]["Ackno"].ToString();
			}

			// If no Form10IFA row is found, cboNewtax115BAE falls back to "No".
			TPITRMod1.strsql = "select * from Form10IFADetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable t10IFA = Connect.GetTable(TPITRMod1.strsql);
			if (t10IFA.Rows.Count > 0)
			{
				this.cboNewtax115BAE.Text = t10IFA.Rows[0]["OptednewtaxRegime115BAE"].ToString();
				this.mskForm10IFADate.Text = t10IFA.Rows[0]["Form10IFAAckDate"].ToString();
				this.txtForm10IFAAckNo.Text = t10IFA.Rows[0]["Form10IFAAckno"].ToString();
			}
			else
			{
				this.cboNewtax115BAE.Text = "No";
			}
		}

		// dtOption holds KeyName/KeyValue rows. Each key is filtered twice, and the first matching
		// row supplies the value.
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
		}
		this.i = 0;
		// The trailing ?? "" has no effect because concatenation never yields null.
		TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() ?? "";
		DataTable t = Connect.GetTable(TPITRMod1.strsql);
		for (this.i = 0; i <= t.Rows.Count - 1; this.i++)
		{
			// A SWIFT code longer than two characters marks a foreign account. Anything shorter,
			// such as "" or "NA", puts the row in the domestic sheet keyed by IFSC.
			if (Strings.Len(t.Rows[this.i]["SWIFTCode"].ToString()) > 2)
			{
				// A row is added when the counter reaches RowCount - 1, so one spare row always
				// follows the last filled one. For example, with RowCount 3 and b = 2, RowCount
				// becomes 4 before row 2 is written.
				if (b >= this.sprBankForeign_Sheet1.RowCount - 1)
				{
					FarPoint.Win.Spread.SheetView _obj = this.sprBankForeign_Sheet1;
					_obj.RowCount = _obj.RowCount + 1;
				}
				this.sprBankForeign_Sheet1.Cells[b, 0].Text = Strings.Trim(t.Rows[this.i]["SWIFTCode"].ToString());
				this.sprBankForeign_Sheet1.Cells[b, 1].Text = t.Rows[this.i]["BankName"].ToString();
				this.sprBankForeign_Sheet1.Cells[b, 3].Text = t.Rows[this.i]["AccountNumber"].ToString();
				// The foreign sheet columns are 0 SWIFT, 1 bank, 2 country, 3 account number.
				this.sprBankForeign_Sheet1.Cells[b, 2].Text = t.Rows[this.i]["CountryName"].ToString();
				b = (short)(b + 1);
			}
			else
			{
				if (z >= this.sprSchBA_Sheet1.RowCount - 1)
				{
					FarPoint.Win.Spread.SheetView _obj = this.sprSchBA_Sheet1;
					_obj.RowCount = _obj.RowCount + 1;
				}
				this.sprSchBA_Sheet1.Cells[z, 0].Text = Strings.Trim(t.Rows[this.i]["IFSCCode"].ToString());
				this.sprSchBA_Sheet1.Cells[z, 1].Text = t.Rows[this.i]["BankName"].ToString();
				this.sprSchBA_Sheet1.Cells[z, 2].Text = t.Rows[this.i]["AccountNumber"].ToString();
				this.sprSchBA_Sheet1.Cells[z, 4].Text = t.Rows[this.i]["AccountType"].ToString();

				// t.Rows.Count counts foreign rows too. When the table holds exactly one bank row,
				// it is marked Yes in column 3 whatever its ECS value; otherwise only an exact "Y"
				// gives Yes.
				if (t.Rows.Count == 1)
				{
					this.sprSchBA_Sheet1.Cells[z, 3].Text = "Yes";
				}
				else if (Operators.CompareString(t.Rows[this.i]["ECS"].ToString(), "Y", false) == 0)
				{
					this.sprSchBA_Sheet1.Cells[z, 3].Text = "Yes";
				}
				else
				{
					this.sprSchBA_Sheet1.Cells[z, 3].Text = "No";
				}
				z = (short)(z + 1);
			}
		}
		//INACTIVE BANK  
		TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() ?? "";
		// The active-bank result is emptied before the variable is pointed at the inactive-bank
		// result. The new DataTable on the next line is replaced at once by GetTable's result.
		t.Clear();
		t = new System.Data.DataTable();
		t = Connect.GetTable(TPITRMod1.strsql);
		// Inactive accounts are appended below the domestic rows using the same z. Their balance
		// goes into column 4, and column 3 is not written for them.
		for (this.i = 0; i <= t.Rows.Count - 1; this.i++)
		{
			if (z >= this.sprSchBA_Sheet1.RowCount - 1)
			{
				FarPoint.Win.Spread.SheetView _obj = this.sprSchBA_Sheet1;
				_obj.RowCount = _obj.RowCount + 1;
			}
			this.sprSchBA_Sheet1.Cells[z, 0].Value = Strings.Trim(t.Rows[this.i]["IFSC"].ToString());
			this.sprSchBA_Sheet1.Cells[z, 1].Value = t.Rows[this.i]["BankName"].ToString();
			this.sprSchBA_Sheet1.Cells[z, 2].Value = t.Rows[this.i]["AccountNumber"].ToString();
			this.sprSchBA_Sheet1.Cells[z, 4].Text = t.Rows[this.i]["BalanceAmount"].ToString();
			z = (short)(z + 1);
		}
		// z counts both domestic and inactive rows. An assessee with only foreign accounts leaves
		// cboBankFlag unchanged.
		if (z > 0)
		{
			this.cboBankFlag.Text = "Yes";
		}

		TPITRMod1.strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.ToString() + "'";
		t.Clear();
		t = new System.Data.DataTable();
		t = Connect.GetTable(TPITRMod1.strsql);
		// intRowCount indexes the managing-company sheet and intRowCt2 the member sheet. These
		// sheets grow when the counter reaches RowCount, so unlike the bank sheets no spare row is
		// kept.
		short intRowCount = 0, intRowCt2 = 0;
		if (t.Rows.Count > 0)
		{
			for (this.i = 0; i <= t.Rows.Count - 1; this.i++)
			{
				// A partner whose trimmed Admitted value is not "Retired" goes to the member
				// sheet. Any non-empty Admitted value, including "Retired", also adds a row to the
				// change sheet at 440. So a blank value gives a member row only, "Retired" gives a
				// change row only, and any other value gives both.
				if (Operators.CompareString(Strings.Trim(t.Rows[this.i]["Admitted"].ToString()), "Retired", false) != 0)
				{
					if (intRowCt2 >= this.sprMemberInfo_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView _obj = this.sprMemberInfo_Sheet1;
						_obj.RowCount = _obj.RowCount + 1;
					}
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 0].Text = t.Rows[this.i]["PartnerName"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 1].Text = t.Rows[this.i]["PartnerAddress"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 2].Text = t.Rows[this.i]["PartnerCity"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 3].Text = t.Rows[this.i]["PartnerState"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 4].Text = t.Rows[this.i]["PartnerPIN"].ToString();
					// ProfitRatio is stored as a fraction and shown as a percentage, so "0.25"
					// displays as 25.
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 5].Text = Conversions.ToString(Conversion.Val(t.Rows[this.i]["ProfitRatio"].ToString()) * 100.0);
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 6].Text = t.Rows[this.i]["PartnerPAN"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 7].Text = t.Rows[this.i]["LLPINO"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 8].Text = PANStatus(t.Rows[this.i]["PartnerPANstatus"].ToString());
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 9].Text = t.Rows[this.i]["CapitalIntRate"].ToString();
					// SalaryPaid is shown when it parses to a positive value; otherwise PartnerSal
					// is used.
					if (Conversion.Val(t.Rows[this.i]["SalaryPaid"].ToString()) > 0.0)
					{
						this.sprMemberInfo_Sheet1.Cells[intRowCt2, 10].Text = t.Rows[this.i]["SalaryPaid"].ToString();
					}
					else
					{
						this.sprMemberInfo_Sheet1.Cells[intRowCt2, 10].Text = t.Rows[this.i]["PartnerSal"].ToString();
					}
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 11].Text = t.Rows[this.i]["AadharNo"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 12].Text = t.Rows[this.i]["CountryName"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 13].Text = t.Rows[this.i]["ZipCode"].ToString();
					intRowCt2 = (short)(intRowCt2 + 1);
				}
				if (Operators.CompareString(Strings.Trim(t.Rows[this.i]["Admitted"].ToString()), "", false) != 0)
				{
					//Managing company/LLP detail filed because admitted partner LLP detail field still blank
					this.cboMemberChange.Text = "Yes";
					if (intRowCount >= this.sprManagingCompany_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView _obj = this.sprManagingCompany_Sheet1;
						_obj.RowCount = _obj.RowCount + 1;
					}
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 0].Text = t.Rows[this.i]["PartnerName"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 1].Text = t.Rows[this.i]["Admitted"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 2].Text = t.Rows[this.i]["PartnerPAN"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 3].Text = t.Rows[this.i]["DateofAdmission"].ToString();
					// Column 4 of the change sheet carries SalaryPaid only for retired partners
					// and "0" for everyone else.
					if (Operators.CompareString(Strings.Trim(t.Rows[this.i]["Admitted"].ToString()), "Retired", false) == 0)
					{
						this.sprManagingCompany_Sheet1.Cells[intRowCount, 4].Text = t.Rows[this.i]["SalaryPaid"].ToString();
					}
					else
					{
						this.sprManagingCompany_Sheet1.Cells[intRowCount, 4].Text = Conversions.ToString(0);
					}
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 5].Text = Conversions.ToString(Conversion.Val(t.Rows[this.i]["ProfitRatio"].ToString()) * 100.0);
					intRowCount = (short)(intRowCount + 1);
				}
			}
		}

		// Both change handlers are called directly with null sender and arguments once the sheets
		// are filled, so they must accept nulls.
		sprManagingCompany_Change(null, null);
		sprMemberInfo_Change(null, null);

		TPITRMod1.strsql = "Select IsAnyMemberForeignCompany,PercentageOfMember,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.ToString() + "'";
		t.Clear();
		t = new System.Data.DataTable();
		t = Connect.GetTable(TPITRMod1.strsql);
		if (t.Rows.Count > 0)
		{
			this.cboForeignCompany.Text = t.Rows[0]["IsAnyMemberForeignCompany"].ToString();
			this.mskShareAOP.Text = t.Rows[0]["PercentageOfMember"].ToString();
			// Only an exact "True" in AOPMemIncomeExceeds gives Yes; anything else gives No.
			this.cboIncFrmMemberOfAop.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(t.Rows[0]["AOPMemIncomeExceeds"].ToString(), "True", false) == 0, "Yes", "No"));
		}

		TPITRMod1.strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
		t.Clear();
		t = new System.Data.DataTable();
		t = Connect.GetTable(TPITRMod1.strsql);
		if (t.Rows.Count > 0)
		{
			// Both counters reset to 0, so allocation rows are written from the top of each sheet
			// over any partner rows placed above. Rows below the new count keep their earlier
			// text.
			intRowCt2 = 0;
			intRowCount = 0;
			for (this.i = 0; i <= t.Rows.Count - 1; this.i++)
			{
				// The growth check runs before the skip test at 496, so a skipped record can still
				// add an empty row.
				if (intRowCt2 >= this.sprMemberInfo_Sheet1.RowCount)
				{
					FarPoint.Win.Spread.SheetView _obj = this.sprMemberInfo_Sheet1;
					_obj.RowCount = _obj.RowCount + 1;
				}
				// Rows marked "Retired" or with no member name are left off the member sheet.
				// ProfitRatio is copied as stored here, without the ×100 used for partners, and
				// columns 12 and 13 are not written.
				if (Operators.CompareString(t.Rows[this.i]["IsCompany"].ToString(), "Retired", false) != 0 & Operators.CompareString(t.Rows[this.i]["MemberName"].ToString(), "", false) != 0)
				{
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 0].Text = t.Rows[this.i]["MemberName"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 1].Text = t.Rows[this.i]["PartnerAddress"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 2].Text = t.Rows[this.i]["PartnerCity"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 3].Text = t.Rows[this.i]["PartnerState"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 4].Text = t.Rows[this.i]["PartnerPIN"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 5].Text = t.Rows[this.i]["ProfitRatio"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 6].Text = t.Rows[this.i]["PartnerPAN"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 8].Text = t.Rows[this.i]["MemberStatus"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 10].Text = t.Rows[this.i]["Remuneration"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 7].Text = t.Rows[this.i]["LLPNo"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 9].Text = t.Rows[this.i]["IntRate"].ToString();
					this.sprMemberInfo_Sheet1.Cells[intRowCt2, 11].Text = t.Rows[this.i]["AadharNo"].ToString();
					intRowCt2 = (short)(intRowCt2 + 1);
				}
				// Any non-empty IsCompany value adds a row to the managing-company sheet, even if
				// the member row was skipped.
				if (Operators.CompareString(Strings.Trim(t.Rows[this.i]["IsCompany"].ToString()), "", false) != 0)
				{
					if (intRowCount >= this.sprManagingCompany_Sheet1.RowCount)
					{
						FarPoint.Win.Spread.SheetView _obj = this.sprManagingCompany_Sheet1;
						_obj.RowCount = _obj.RowCount + 1;
					}
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 0].Text = t.Rows[this.i]["MemberName"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 1].Text = t.Rows[this.i]["IsCompany"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 2].Text = t.Rows[this.i]["PartnerPAN"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 3].Text = t.Rows[this.i]["DateofAdmission"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 4].Text = t.Rows[this.i]["Remuneration"].ToString();
					this.sprManagingCompany_Sheet1.Cells[intRowCount, 5].Text = t.Rows[this.i]["ProfitRatio"].ToString();
					intRowCount = (short)(intRowCount + 1);
				}
			}
			// Only the member-sheet handler is run again after this second fill.
			sprMemberInfo_Change(null, null);
		}


		//Unlisted shares
		TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
		t.Clear();
		t = Connect.GetTable(TPITRMod1.strsql);
		// The row count is cast to short, so an empty result gives -1 and the loop does not run. z
		// starts again at 0, and sheet rows match result rows in RowID order.
		var loopTo7 = (short)(t.Rows.Count - 1);
		for (z = 0; z <= loopTo7; z = (short)unchecked(z + 1))
		{
			if (z >= this.sprUnlisted_Sheet1.RowCount - 1)
			{
				FarPoint.Win.Spread.SheetView _obj = this.sprUnlisted_Sheet1;
				_obj.RowCount = _obj.RowCount + 1;
			}
			this.sprUnlisted_Sheet1.Cells[z, 0].Text = t.Rows[z]["ComName"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 1].Text = t.Rows[z]["ComType"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 2].Text = t.Rows[z]["ComPAN"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 3].Value = t.Rows[z]["OP_Shares"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 4].Value = t.Rows[z]["OP_CostAqu"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 5].Value = t.Rows[z]["Acq_Shares"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 6].Value = t.Rows[z]["Acq_Date"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 7].Value = t.Rows[z]["Acq_FVPS"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 8].Value = t.Rows[z]["Acq_IssuePriceShare"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 9].Value = t.Rows[z]["Acq_PurchasePrice"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 10].Value = t.Rows[z]["ST_Shares"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 11].Value = t.Rows[z]["ST_SalesPrice"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 12].Value = t.Rows[z]["CB_Shares"].ToString();
			this.sprUnlisted_Sheet1.Cells[z, 13].Value = t.Rows[z]["CB_Acquisition"].ToString();
		}
		// Form10IEDetls is read again regardless of status. When a row exists, these fields and
		// radio buttons replace any values set in the cooperative block, and cboNewTaxRegimeAY2122
		// comes from NewTaxRegimeAY2122 here rather than OptedNewRegimeEarlierYear.
		TPITRMod1.strsql = "select Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus from Form10IEDetls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
		t = new System.Data.DataTable();
		t = Connect.GetTable(TPITRMod1.strsql);
		if (t.Rows.Count > 0)
		{
			this.txtForm10IEAckNo.Text = t.Rows[0]["Ackno"].ToString();
			this.mskForm10IEDate.Text = t.Rows[0]["AckDate"].ToString();
			this.cboNewTaxRegimeAY2122.Text = t.Rows[0]["NewTaxRegimeAY2122"].ToString();
			switch (t.Rows[0]["CurrentAYStatus"].ToString())
			{
				case "Optingnow":
					this.rdoOptNow.Checked = true;
					break;
				case "Notopting":
					this.rdoNotOpt.Checked = true;
					break;
			}

		}
		// Only the table from this last query is disposed. Earlier results were replaced without
		// disposal.
		t.Dispose();


		// The schedule fills run only after the header, bank and member data are in place, and in
		// this order.
		FillAuditor_OI_Details();
		FillBalanceSheet();
		FillSchedulePL();
		FillDepreciation();
		FillExemptIncome();
		FillScheduleHP();
		FillScheduleBP();
		FillScheduleCG();
		// setting total CG
		this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value));
		FillScheduleOS();
		// Donations are filled only when the new tax regime is not selected.
		if (!blnNewTaxRegime)
		{
			FillDonations();
		}
		FillDeduction_80GGC_80IAC_80LA();
		Fill_VIA_80Details();
		FillInterestDetails();
		FillScheduleCYLA_BFLA_CFL_UD();
		FillAMTC();
		FillTaxDetails_SI();
		FillScheduleTDS();
		FillScheduleQD();
		FillOtherSchedule();
		FillITRDueDate();





	}
	#endregion
}

using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		private void FillFromDataBase_Bank_Sal_HP_OS()
		{
			if (this.blnNewTaxRegime)
			{
				this.cboNewTaxRegime.Text = "Yes";
				this.cboOutNewTax.Text = "No";
			}
			else
			{
				this.cboNewTaxRegime.Text = "No";
				this.cboOutNewTax.Text = "Yes";
			}
			if (this.dtAssesseeInfo.Rows.Count > 0)
			{
				this.txtFirstName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["FirstName"].ToString());
				this.txtMiddleName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["MiddleName"].ToString());
				this.txtLastName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["LastName"].ToString());
				this.cboStatus.Text = this.dtAssesseeInfo.Rows[0]["Status"].ToString();
				this.txtPAN.Text = this.dtAssesseeInfo.Rows[0]["PAN"].ToString();
				this.mskDOB.Text = this.dtAssesseeInfo.Rows[0]["DOB"].ToString();
				this.cboResStatus.Text = this.dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
				Connect.CheckSeniorCitizen(TPITRMod1.strAY, this.mskDOB.Text, this.cboResStatus.Text);
				if (this.blnNewTaxRegime)
				{
					TPITRMod1.dblExemptionSlab = 300000.0;
				}
				if (Operators.CompareString(this.cboStatus.Text, "HUF", false) == 0)
				{
					this.txtVerificationPAN.Text = this.dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
					this.txtFullName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AuthName"].ToString());
					this.txtFatherName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
					this.cboCapacity.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(this.dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", this.dtAssesseeInfo.Rows[0]["AuthCap"].ToString())));
					if (Operators.CompareString(this.cboCapacity.Text, "Karta", false) == 0)
					{
						this.cboCapacity.Text = "K-Karta";
					}
					TPITRMod1.dblExemptionSlab = 250000.0;
					if (this.blnNewTaxRegime)
					{
						TPITRMod1.dblExemptionSlab = 300000.0;
					}
				}
				else
				{
					if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
					{
						this.txtVerificationPAN.Text = this.dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
						this.txtFullName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AuthName"].ToString());
						this.txtFatherName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
					}
					else
					{
						this.txtFullName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString());
						this.txtFatherName.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["FatherName"].ToString());
						this.txtVerificationPAN.Text = this.dtAssesseeInfo.Rows[0]["PAN"].ToString();
					}
					this.cboCapacity.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(this.dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", this.dtAssesseeInfo.Rows[0]["AuthCap"].ToString())));
					this.mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
				}
				if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "", false) == 0 | Operators.CompareString(this.dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "False", false) == 0)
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
				if (Operators.CompareString(Strings.Trim(this.dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
				{
					this.cboCountry.Text = this.dtAssesseeInfo.Rows[0]["CountryName"].ToString();
				}
				else
				{
					this.cboCountry.Text = "India";
				}
				this.txtMobileNo1.Text = this.dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
				this.txtMobileNo2.Text = this.dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
				this.txtEmail1.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
				this.txtEmail2.Text = Strings.Trim(this.dtAssesseeInfo.Rows[0]["eMail2"].ToString());
				this.txtAadharNo.Text = this.dtAssesseeInfo.Rows[0]["AadharNo"].ToString();
				this.txtAadharId.Text = this.dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString();
				this.txtZipCode.Text = this.dtAssesseeInfo.Rows[0]["ZipCode"].ToString();
				this.strefilingPwd = this.dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
				if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0)
				{
					this.cboRep.Text = "Yes";
					this.txtReprName.Text = this.dtAssesseeInfo.Rows[0]["RepName"].ToString();
					this.txtReprAddress.Text = this.dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
					this.mskReprPAN.Text = this.dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
					this.cboRepCapacity.Text = this.dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
				}
				if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString(), "Yes", false) == 0)
				{
					this.cboFiiFpiFlag.Text = "Yes";
				}
				else
				{
					this.cboFiiFpiFlag.Text = "No";
				}
				this.txtsebiRegnNo.Text = this.dtAssesseeInfo.Rows[0]["SEBIRegNo"].ToString();
				this.txtLEINumber.Text = this.dtAssesseeInfo.Rows[0]["LEINumber"].ToString();
				this.mskLEIDate.Text = this.dtAssesseeInfo.Rows[0]["LEIDate"].ToString();
				this.cboITRDueDate.SelectedIndex = 0;
			}
			if (TPITRMod1.dtOption.Rows.Count > 0)
			{
				if (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length != 0)
				{
					this.txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")[0]["KeyValue"].ToString();
				}
				if (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length != 0)
				{
					this.txtTRPName.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")[0]["KeyValue"].ToString();
				}
				if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length != 0)
				{
					this.txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
					if (Operators.CompareString(this.txtIntemediaryName.Text.Trim(), "", false) != 0)
					{
						this.chkERI.Checked = true;
					}
				}
				if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length != 0)
				{
					this.txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
				}
			}
			short idx;
			short lastRow;
			short foreignRow = 0;
			short bankRow = 0;
			TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(table.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (Strings.Len(table.Rows[idx]["SWIFTCode"].ToString()) > 2)
				{
					if (foreignRow >= checked(this.sprBankForeign_Sheet1.RowCount - 1))
					{
						this.sprBankForeign_Sheet1.RowCount = checked(this.sprBankForeign_Sheet1.RowCount + 1);
					}
					this.sprBankForeign_Sheet1.Cells[foreignRow, 0].Text = Strings.Trim(table.Rows[idx]["SWIFTCode"].ToString());
					this.sprBankForeign_Sheet1.Cells[foreignRow, 1].Text = table.Rows[idx]["BankName"].ToString();
					this.sprBankForeign_Sheet1.Cells[foreignRow, 2].Text = table.Rows[idx]["AccountNumber"].ToString();
					this.sprBankForeign_Sheet1.Cells[foreignRow, 3].Text = table.Rows[idx]["CountryName"].ToString();
					foreignRow = checked((short)(foreignRow + 1));
				}
				else
				{
					if (bankRow >= checked(this.sprSchBA_Sheet1.RowCount - 1))
					{
						this.sprSchBA_Sheet1.RowCount = checked(this.sprSchBA_Sheet1.RowCount + 1);
					}
					this.sprSchBA_Sheet1.Cells[bankRow, 0].Text = Strings.Trim(table.Rows[idx]["IFSCCode"].ToString());
					this.sprSchBA_Sheet1.Cells[bankRow, 1].Text = table.Rows[idx]["BankName"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 2].Text = table.Rows[idx]["AccountNumber"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 4].Text = table.Rows[idx]["AccountType"].ToString();
					bankRow = checked((short)(bankRow + 1));
				}
			}
			TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + "";
			table.Clear();
			table = new DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(table.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (bankRow >= checked(this.sprSchBA_Sheet1.RowCount - 1))
				{
					this.sprSchBA_Sheet1.RowCount = checked(this.sprSchBA_Sheet1.RowCount + 1);
				}
				if (foreignRow >= checked(this.sprBankForeign_Sheet1.RowCount - 1))
				{
					this.sprBankForeign_Sheet1.RowCount = checked(this.sprBankForeign_Sheet1.RowCount + 1);
				}
				if (Strings.Len(Strings.Trim(table.Rows[idx]["SWIFTCode"].ToString())) > 2)
				{
					this.sprBankForeign_Sheet1.Cells[foreignRow, 0].Text = Strings.Trim(table.Rows[idx]["SWIFTCode"].ToString());
					this.sprBankForeign_Sheet1.Cells[foreignRow, 1].Text = table.Rows[idx]["BankName"].ToString();
					this.sprBankForeign_Sheet1.Cells[foreignRow, 2].Text = table.Rows[idx]["AccountNumber"].ToString();
					this.sprBankForeign_Sheet1.Cells[foreignRow, 3].Text = table.Rows[idx]["CountryName"].ToString();
					foreignRow = checked((short)(foreignRow + 1));
				}
				else
				{
					this.sprSchBA_Sheet1.Cells[bankRow, 0].Text = table.Rows[idx]["IFSC"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 1].Text = table.Rows[idx]["BankName"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 2].Text = table.Rows[idx]["AccountNumber"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 4].Text = table.Rows[idx]["BalanceAmount"].ToString();
					this.sprSchBA_Sheet1.Cells[bankRow, 3].Text = "No";
					bankRow = checked((short)(bankRow + 1));
				}
			}
			if (bankRow > 0)
			{
				this.cboBankFlag.Text = "Yes";
			}
			if (Operators.CompareString(this.cboStatus.Text, "HUF", false) != 0)
			{
				TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				if (table.Rows.Count > 0)
				{
					string subResStatus = table.Rows[0]["SubResStatus"].ToString();
					if (Operators.CompareString(subResStatus, "section 6(1)(a)", false) == 0)
					{
						this.cboSubResident.SelectedIndex = 0;
					}
					else if (Operators.CompareString(subResStatus, "section 6(1)(c)", false) == 0)
					{
						this.cboSubResident.SelectedIndex = 1;
					}
					else if (Operators.CompareString(subResStatus, "section 6(6)(a)", false) == 0)
					{
						this.cboSubResident.SelectedIndex = 0;
					}
					else if (Operators.CompareString(subResStatus, "729 Days section 6(6)(a)", false) == 0)
					{
						this.cboSubResident.SelectedIndex = 1;
					}
					else
					{
						this.cboSubResident.SelectedIndex = 0;
					}
					this.cboNonResJuri.Text = table.Rows[0]["Non_Res_Juri"].ToString();
					this.txtNonResTIN.Text = table.Rows[0]["Non_Res_TIN"].ToString();
					this.txtNonResPeriod.Text = table.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
					this.txtNonResTIN2.Text = table.Rows[0]["Non_Res_POI_TIN"].ToString();
				}
			}
			table.Dispose();
			TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			table = new DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			if (table.Rows.Count > 0)
			{
				this.cboSevenProvo.Text = table.Rows[0]["SevenProvo139YN"].ToString();
				this.cboDiposited1Crore.Text = table.Rows[0]["Deposited1CroreYN"].ToString();
				this.txtDiposited1Crore.Text = table.Rows[0]["Deposited1CroreAmt"].ToString();
				this.cboTravelExpenses.Text = table.Rows[0]["TravelExpensesYN"].ToString();
				this.txtTravelExpenses.Text = table.Rows[0]["TravelExpensesAmt"].ToString();
				this.cboElectric.Text = table.Rows[0]["ElectricYN"].ToString();
				this.txtElectric.Text = table.Rows[0]["ElectricAmt"].ToString();
			}
			table.Dispose();
			short sal171Row = 0;
			short sal172Row = 0;
			short sal173Row = 0;
			short allowRow = 0;
			TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable salTable = Connect.GetTable(TPITRMod1.strsql);
			if (salTable.Rows.Count > 0)
			{
				TPITRMod1.strsql = "Select * from Sal_17desc where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				DataTable descTable = Connect.GetTable(TPITRMod1.strsql);
				lastRow = checked((short)(salTable.Rows.Count - 1));
				for (short emp = 0; emp <= lastRow; emp = checked((short)(emp + 1)))
				{
					if (emp >= checked(this.sprSalary_Sheet1.RowCount - 1))
					{
						this.sprSalary_Sheet1.RowCount = checked(this.sprSalary_Sheet1.RowCount + 1);
					}
					this.sprSalary_Sheet1.Cells[emp, 0].Text = salTable.Rows[emp]["EmployerName"].ToString();
					TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId='" + salTable.Rows[emp]["EmployerId"].ToString() + "'";
					DataTable employerTable = Connect.GetTable(TPITRMod1.strsql);
					if (employerTable.Rows.Count > 0)
					{
						this.sprSalary_Sheet1.Cells[emp, 1].Text = employerTable.Rows[0]["TAN"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 14].Text = employerTable.Rows[0]["EmpAddress"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 15].Text = employerTable.Rows[0]["EmpCity"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 16].Text = employerTable.Rows[0]["EmpState"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 17].Text = employerTable.Rows[0]["PIN"].ToString();
					}
					if (Operators.CompareString(this.sprSalary_Sheet1.Cells[emp, 13].Text, "", false) == 0)
					{
						if (Operators.CompareString(this.dtAssesseeInfo.Rows[0]["EmpCat"].ToString(), "GOVT.", false) == 0)
						{
							this.sprSalary_Sheet1.Cells[emp, 13].Text = "Government";
						}
						else
						{
							this.sprSalary_Sheet1.Cells[emp, 13].Text = this.dtAssesseeInfo.Rows[0]["EmpCat"].ToString();
						}
					}
					foreach (DataRow descRow in descTable.Select("SalType='17(1)' and  EmployerId=" + checked(emp + 1).ToString()))
					{
						if (sal171Row >= checked(this.sprsal171_Sheet1.RowCount - 1))
						{
							this.sprsal171_Sheet1.RowCount = checked(this.sprsal171_Sheet1.RowCount + 1);
						}
						this.sprsal171_Sheet1.Cells[sal171Row, 0].Text = Conversions.ToString(checked(emp + 1));
						this.sprsal171_Sheet1.Cells[sal171Row, 1].Text = descRow["AllowDesc"].ToString();
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareString(this.sprsal171_Sheet1.Cells[sal171Row, 1].Text, "", false) == 0, Operators.CompareObjectEqual(this.sprsal171_Sheet1.Cells[sal171Row, 1].Value, "OTH", false))))
						{
							this.sprsal171_Sheet1.Cells[sal171Row, 1].Value = "OTH";
							this.sprsal171_Sheet1.Cells[sal171Row, 3].Text = descRow["AllowDesc"].ToString();
						}
						this.sprsal171_Sheet1.Cells[sal171Row, 2].Text = descRow["AllowAmount"].ToString();
						sal171Row = checked((short)(sal171Row + 1));
					}
					this.sprSalary_Sheet1.Cells[emp, 2].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["SalaryProvision"].ToString()));
					foreach (DataRow descRow in descTable.Select("SalType='17(2)' and  EmployerId=" + checked(emp + 1).ToString()))
					{
						if (sal172Row >= checked(this.sprSal172_Sheet1.RowCount - 1))
						{
							this.sprSal172_Sheet1.RowCount = checked(this.sprSal172_Sheet1.RowCount + 1);
						}
						this.sprSal172_Sheet1.Cells[sal172Row, 0].Text = Conversions.ToString(checked(emp + 1));
						this.sprSal172_Sheet1.Cells[sal172Row, 1].Text = descRow["AllowDesc"].ToString();
						if (Operators.CompareString(this.sprSal172_Sheet1.Cells[sal172Row, 1].Text, "", false) == 0 & Operators.CompareString(descRow["AllowDesc"].ToString(), "", false) != 0)
						{
							this.sprSal172_Sheet1.Cells[sal172Row, 1].Value = "OTH";
							this.sprSal172_Sheet1.Cells[sal172Row, 3].Text = descRow["AllowDesc"].ToString();
						}
						this.sprSal172_Sheet1.Cells[sal172Row, 2].Text = descRow["AllowAmount"].ToString();
						sal172Row = checked((short)(sal172Row + 1));
					}
					this.sprSalary_Sheet1.Cells[emp, 4].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["ValuePerk"].ToString()));
					foreach (DataRow descRow in descTable.Select("SalType='17(3)' and  EmployerId=" + checked(emp + 1).ToString()))
					{
						if (sal173Row >= checked(this.sprSal173_Sheet1.RowCount - 1))
						{
							this.sprSal173_Sheet1.RowCount = checked(this.sprSal173_Sheet1.RowCount + 1);
						}
						this.sprSal173_Sheet1.Cells[sal173Row, 0].Text = Conversions.ToString(checked(emp + 1));
						this.sprSal173_Sheet1.Cells[sal173Row, 1].Text = descRow["AllowDesc"].ToString();
						if (Operators.CompareString(this.sprSal173_Sheet1.Cells[sal173Row, 1].Text, "", false) == 0 & Operators.CompareString(descRow["AllowDesc"].ToString(), "", false) != 0)
						{
							this.sprSal173_Sheet1.Cells[sal173Row, 1].Value = "OTH";
							this.sprSal173_Sheet1.Cells[sal173Row, 3].Text = descRow["AllowDesc"].ToString();
						}
						this.sprSal173_Sheet1.Cells[sal173Row, 2].Text = descRow["AllowAmount"].ToString();
						sal173Row = checked((short)(sal173Row + 1));
					}
					this.sprSalary_Sheet1.Cells[emp, 6].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["ProfitLieo"].ToString()));
					this.sprSalary_Sheet1.Cells[emp, 8].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["IncomeNotified89A"].ToString()));
					this.sprSalary_Sheet1.Cells[emp, 10].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["IncomeNotifiedOther89A"].ToString()));
					this.sprSalary_Sheet1.Cells[emp, 11].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["Relief89AClaimed"].ToString()));
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[emp, 8].Value)) > 0.0)
					{
						foreach (DataRow descRow in descTable.Select("SalType='89A' and  EmployerId=" + checked(emp + 1).ToString()))
						{
							DataRow newRow = this.dtSal_89A.NewRow();
							newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							newRow["AY"] = TPITRMod1.strAY;
							newRow["Description"] = RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[0, 8].Tag);
							newRow["Col1"] = checked(emp + 1);
							newRow["Col2"] = clsITRItems.Get89ACountry(descRow["AllowDesc"].ToString());
							newRow["Col3"] = descRow["AllowAmount"].ToString();
							this.dtSal_89A.Rows.Add(newRow);
						}
					}
					this.sprSalary_Sheet1.Cells[emp, 13].Text = salTable.Rows[emp]["EmplomentType"].ToString();
					if (emp == 0)
					{
						this.txtSal16ia.Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["Relief89"].ToString()));
					}
					if (Conversion.Val(this.txtSal16ia.Text) > 50001.0)
					{
						this.txtSal16ia.Text = Conversions.ToString(50000);
					}
					this.txtSal16iii.Text = Conversions.ToString(Conversion.Val(this.txtSal16iii.Text) + Conversion.Val(salTable.Rows[emp]["ProfTax"].ToString()));
					this.txtSal16ii.Text = Conversions.ToString(Conversion.Val(this.txtSal16ii.Text) + Conversion.Val(salTable.Rows[emp]["EntertainmentAllow"].ToString()));
				}
				TPITRMod1.strsql = "Select * FROM SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				salTable.Clear();
				salTable = Connect.GetTable(TPITRMod1.strsql);
				allowRow = 0;
				lastRow = checked((short)(salTable.Rows.Count - 1));
				for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
				{
					if (allowRow >= checked(this.sprOtherAllowanceDetails_Sheet1.RowCount - 1))
					{
						this.sprOtherAllowanceDetails_Sheet1.RowCount = checked(this.sprOtherAllowanceDetails_Sheet1.RowCount + 1);
					}
					if (salTable.Rows[idx]["AllowDesc"].ToString().StartsWith("Sec"))
					{
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 0].Text = salTable.Rows[idx]["AllowDesc"].ToString();
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 2].Text = "";
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 1].Value = Conversion.Val(salTable.Rows[idx]["AllowAmount"].ToString());
						allowRow = checked((short)(allowRow + 1));
					}
					else if (Operators.CompareString(salTable.Rows[idx]["AllowDesc"].ToString(), "Income claimed for relief from taxation u/s 89A", false) == 0)
					{
						this.txtIncreliefus89A.Text = Conversions.ToString(Conversion.Val(this.txtIncreliefus89A.Text) + Conversion.Val(salTable.Rows[idx]["AllowAmount"].ToString()));
					}
					else
					{
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 0].Value = "OTH";
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 2].Text = salTable.Rows[idx]["AllowDesc"].ToString();
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 1].Value = Conversion.Val(salTable.Rows[idx]["AllowAmount"].ToString());
						allowRow = checked((short)(allowRow + 1));
					}
				}
				this.sprOtherAllowanceDetails_Change(null, null);
			}
			else
			{
				TPITRMod1.strsql = "Select * from SalBasicAllowances where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by EmployerId";
				DataTable allowanceTable = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by EmoloyerNo";
				salTable = new DataTable();
				salTable = Connect.GetTable(TPITRMod1.strsql);
				allowRow = 0;
				lastRow = checked((short)(salTable.Rows.Count - 1));
				for (short emp = 0; emp <= lastRow; emp = checked((short)(emp + 1)))
				{
					double exemptTotal = 0.0;
					if (emp >= checked(this.sprSalary_Sheet1.RowCount - 1))
					{
						this.sprSalary_Sheet1.RowCount = checked(this.sprSalary_Sheet1.RowCount + 1);
					}
					this.txtSal16ia.Text = Conversions.ToString(Conversion.Val(this.txtSal16ia.Text) + Conversion.Val(salTable.Rows[emp]["StandardDed"].ToString()));
					if (Conversion.Val(this.txtSal16ia.Text) > 50001.0)
					{
						this.txtSal16ia.Text = Conversions.ToString(50000);
					}
					this.txtSal16iii.Text = Conversions.ToString(Conversion.Val(this.txtSal16iii.Text) + Conversion.Val(salTable.Rows[emp]["ProfTax"].ToString()));
					this.txtSal16ii.Text = Conversions.ToString(Conversion.Val(this.txtSal16ii.Text) + Conversion.Val(salTable.Rows[emp]["EntAllowances"].ToString()));
					this.sprSalary_Sheet1.Cells[emp, 13].Text = salTable.Rows[emp]["EmpType"].ToString();
					TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId =" + salTable.Rows[emp]["EmployerId"].ToString() + "";
					DataTable employerTable = Connect.GetTable(TPITRMod1.strsql);
					if (employerTable.Rows.Count > 0)
					{
						this.sprSalary_Sheet1.Cells[emp, 0].Text = employerTable.Rows[0]["EmpName"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 1].Text = employerTable.Rows[0]["TAN"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 14].Text = employerTable.Rows[0]["EmpAddress"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 15].Text = employerTable.Rows[0]["EmpCity"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 16].Text = employerTable.Rows[0]["EmpState"].ToString();
						this.sprSalary_Sheet1.Cells[emp, 17].Text = employerTable.Rows[0]["PIN"].ToString();
					}
					employerTable.Dispose();
					clsList2019 clsList = new clsList2019();
					DataRow[] allowanceRows = allowanceTable.Select("EmployerId=" + salTable.Rows[emp]["EmoloyerNo"].ToString());
					double salaryTotal = 0.0;
					foreach (DataRow allowance in allowanceRows)
					{
						if (sal171Row >= checked(this.sprsal171_Sheet1.RowCount - 1))
						{
							this.sprsal171_Sheet1.RowCount = checked(this.sprsal171_Sheet1.RowCount + 1);
						}
						this.sprsal171_Sheet1.Cells[sal171Row, 0].Text = allowance["EmployerId"].ToString();
						this.sprsal171_Sheet1.Cells[sal171Row, 1].Text = clsList.SalatyItem(allowance["SalDetails"].ToString());
						this.sprsal171_Sheet1.Cells[sal171Row, 2].Text = allowance["SalTotal"].ToString();
						if (Operators.CompareString(this.sprsal171_Sheet1.Cells[sal171Row, 1].Text, "Others", false) == 0 | Operators.CompareString(this.sprsal171_Sheet1.Cells[sal171Row, 1].Text, "Other Allowance", false) == 0)
						{
							this.sprsal171_Sheet1.Cells[sal171Row, 3].Text = allowance["SalDetails"].ToString();
						}
						salaryTotal += Conversion.Val(allowance["SalTotal"].ToString());
						sal171Row = checked((short)(sal171Row + 1));
						if (Conversion.Val(allowance["Exempt"].ToString()) != 0.0)
						{
							if (allowRow >= checked(this.sprOtherAllowanceDetails_Sheet1.RowCount - 1))
							{
								this.sprOtherAllowanceDetails_Sheet1.RowCount = checked(this.sprOtherAllowanceDetails_Sheet1.RowCount + 1);
							}
							this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 0].Value = "OTH";
							this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 2].Text = allowance["SalDetails"].ToString();
							this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 1].Value = Conversion.Val(allowance["Exempt"].ToString());
							exemptTotal += Conversion.Val(allowance["Exempt"].ToString());
							allowRow = checked((short)(allowRow + 1));
						}
					}
					if (salaryTotal != Conversion.Val(salTable.Rows[emp]["BasicAndAllo"].ToString()))
					{
						if (sal171Row >= checked(this.sprsal171_Sheet1.RowCount - 1))
						{
							this.sprsal171_Sheet1.RowCount = checked(this.sprsal171_Sheet1.RowCount + 1);
						}
						this.sprsal171_Sheet1.Cells[sal171Row, 0].Text = salTable.Rows[emp]["EmoloyerNo"].ToString();
						this.sprsal171_Sheet1.Cells[sal171Row, 2].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["BasicAndAllo"].ToString()) - salaryTotal);
						sal171Row = checked((short)(sal171Row + 1));
					}
					if (exemptTotal != Conversion.Val(salTable.Rows[emp]["AllowanceExempt"].ToString()))
					{
						if (allowRow >= checked(this.sprOtherAllowanceDetails_Sheet1.RowCount - 1))
						{
							this.sprOtherAllowanceDetails_Sheet1.RowCount = checked(this.sprOtherAllowanceDetails_Sheet1.RowCount + 1);
						}
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 0].Value = "OTH";
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 2].Text = "Other Allowance";
						this.sprOtherAllowanceDetails_Sheet1.Cells[allowRow, 1].Value = Conversion.Val(salTable.Rows[emp]["AllowanceExempt"].ToString()) - exemptTotal;
						allowRow = checked((short)(allowRow + 1));
					}
					this.sprsal171_Change(null, null);
					if (Conversion.Val(salTable.Rows[emp]["Perquisite"].ToString()) != 0.0)
					{
						this.sprSal172_Sheet1.RowCount = checked(this.sprSal172_Sheet1.RowCount + 1);
						this.sprSal172_Sheet1.Cells[0, 0].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["EmoloyerNo"].ToString()));
						this.sprSal172_Sheet1.Cells[0, 1].Text = "Others";
						this.sprSal172_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(salTable.Rows[emp]["Perquisite"].ToString()));
						this.sprSal172_Sheet1.Cells[0, 3].Text = "Other Allowance";
					}
					this.sprsal172_Change(null, null);
					this.sprOtherAllowanceDetails_Change(null, null);
				}
			}
			this.sprSalary_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(this.sprSalary), 0, 0));
			TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
			this.sprHouseProperty_Sheet1.ClearRange(0, 1, checked(this.sprHouseProperty_Sheet1.RowCount - 1), checked(this.sprHouseProperty_Sheet1.ColumnCount - 1), true);
			DataTable hpTable = Connect.GetTable(TPITRMod1.strsql);
			string sharePercent;
			if (hpTable.Rows.Count > 0)
			{
				lastRow = checked((short)(hpTable.Rows.Count - 1));
				for (short hp = 0; hp <= lastRow; hp = checked((short)(hp + 1)))
				{
					string letOutPercent = "";
					if (checked(hp + 1) >= this.sprHouseProperty_Sheet1.ColumnCount)
					{
						this.HPAdvanceNext();
					}
					double letableValue = 0.0;
					this.sprHouseProperty_Sheet1.Cells[0, checked(hp + 1)].Text = hpTable.Rows[hp]["Address"].ToString();
					this.sprHouseProperty_Sheet1.Cells[1, checked(hp + 1)].Text = hpTable.Rows[hp]["City"].ToString();
					this.sprHouseProperty_Sheet1.Cells[2, checked(hp + 1)].Text = hpTable.Rows[hp]["State"].ToString();
					this.sprHouseProperty_Sheet1.Cells[3, checked(hp + 1)].Text = hpTable.Rows[hp]["Pin"].ToString();
					if (Operators.CompareString(hpTable.Rows[hp]["CountryName"].ToString(), "", false) == 0)
					{
						this.sprHouseProperty_Sheet1.Cells[20, checked(hp + 1)].Text = "INDIA-91";
					}
					else
					{
						this.sprHouseProperty_Sheet1.Cells[20, checked(hp + 1)].Text = hpTable.Rows[hp]["CountryName"].ToString();
					}
					this.sprHouseProperty_Sheet1.Cells[21, checked(hp + 1)].Text = hpTable.Rows[hp]["ZipCode"].ToString();
					if (Operators.CompareString(hpTable.Rows[hp]["PropertyOwner"].ToString(), "", false) != 0)
					{
						this.sprHouseProperty_Sheet1.Cells[22, checked(hp + 1)].Text = hpTable.Rows[hp]["PropertyOwner"].ToString();
					}
					else
					{
						this.sprHouseProperty_Sheet1.Cells[22, checked(hp + 1)].Value = "SE";
					}
					this.sprHouseProperty_Sheet1.Cells[4, checked(hp + 1)].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(hpTable.Rows[hp]["IsPropertyCoOwned"])), false, RuntimeHelpers.GetObjectValue(hpTable.Rows[hp]["IsPropertyCoOwned"])));
					sharePercent = hpTable.Rows[hp]["YourPercentage"].ToString();
					sharePercent = sharePercent.Replace("%", "").Trim();
					this.sprHouseProperty_Sheet1.Cells[5, checked(hp + 1)].Value = Conversion.Val(sharePercent) / 100.0;
					if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, checked(hp + 1)].Value, "False", false), Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[4, checked(hp + 1)].Text, "", false) == 0)))
					{
						this.sprHouseProperty_Sheet1.Cells[5, checked(hp + 1)].Value = 1;
					}
					if (Conversion.Val(hpTable.Rows[hp]["PercentLetOut"].ToString()) > 0.0)
					{
						this.sprHouseProperty_Sheet1.Cells[6, checked(hp + 1)].Text = "Let Out";
						letOutPercent = Conversions.ToString(Conversion.Val(hpTable.Rows[hp]["PercentLetOut"].ToString()));
					}
					else if (Conversion.Val(hpTable.Rows[hp]["PercentSO"].ToString()) > 0.0)
					{
						if (Operators.CompareString(hpTable.Rows[hp]["DeemedTobeLetout"].ToString(), "Deemed to be let out", false) == 0)
						{
							this.sprHouseProperty_Sheet1.Cells[6, checked(hp + 1)].Text = "Deemed let out";
						}
						else
						{
							this.sprHouseProperty_Sheet1.Cells[6, checked(hp + 1)].Text = "Self-Occupied";
						}
					}
					this.sprHouseProperty_Sheet1.Cells[9, checked(hp + 1)].Value = Conversion.Val(hpTable.Rows[hp]["RentReceived"].ToString());
					letableValue = Conversion.Val(hpTable.Rows[hp]["AnnualLatableValue"].ToString());
					if (letableValue > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, checked(hp + 1)].Value)))
					{
						letableValue = Conversions.ToDouble(Operators.MultiplyObject(letableValue, Interaction.IIf(Conversion.Val(letOutPercent) == 0.0, 1, Conversion.Val(letOutPercent))));
						if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, checked(hp + 1)].Value)) < letableValue)
						{
							this.sprHouseProperty_Sheet1.Cells[9, checked(hp + 1)].Value = letableValue;
						}
					}
					this.sprHouseProperty_Sheet1.Cells[10, checked(hp + 1)].Value = Conversion.Val(hpTable.Rows[hp]["UnRealizedRent"].ToString());
					this.sprHouseProperty_Sheet1.Cells[11, checked(hp + 1)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
					{
						Operators.MultiplyObject(Conversion.Val(hpTable.Rows[hp]["MunicipalTax"].ToString()), Interaction.IIf(Conversion.Val(letOutPercent) == 0.0, 1, Conversion.Val(letOutPercent)))
					}, null, null, null));
					this.sprHouseProperty_Sheet1.Cells[16, checked(hp + 1)].Value = Conversion.Val(hpTable.Rows[hp]["TotalDeduction"].ToString());
					if (this.blnNewTaxRegime & Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[6, checked(hp + 1)].Text, "Self-Occupied", false) == 0)
					{
						this.sprHouseProperty_Sheet1.Cells[16, checked(hp + 1)].Value = 0;
					}
					this.sprHouseProperty_Sheet1.Cells[18, checked(hp + 1)].Value = Conversion.Val(hpTable.Rows[hp]["ArrearsRent"].ToString());
					this.HPCalculation(checked((short)(hp + 1)));
				}
				this.sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(this.sprHouseProperty), 0, 1));
			}
			TPITRMod1.strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' and HPNo>0 order by HPNO";
			hpTable.Clear();
			hpTable = Connect.GetTable(TPITRMod1.strsql);
			this.sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, checked(this.sprITR2CoOwnerProp_Sheet1.RowCount - 1), checked(this.sprITR2CoOwnerProp_Sheet1.ColumnCount - 1), true);
			short row = 0;
			lastRow = checked((short)(hpTable.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (row >= this.sprITR2CoOwnerProp_Sheet1.RowCount)
				{
					this.sprITR2CoOwnerProp_Sheet1.RowCount = checked(this.sprITR2CoOwnerProp_Sheet1.RowCount + 1);
				}
				this.sprITR2CoOwnerProp_Sheet1.Cells[row, 0].Text = hpTable.Rows[idx]["HPNo"].ToString();
				this.sprITR2CoOwnerProp_Sheet1.Cells[row, 1].Text = hpTable.Rows[idx]["NameOfCowner"].ToString();
				this.sprITR2CoOwnerProp_Sheet1.Cells[row, 2].Text = hpTable.Rows[idx]["PANOfCowner"].ToString();
				this.sprITR2CoOwnerProp_Sheet1.Cells[row, 3].Text = hpTable.Rows[idx]["AadharOfCowner"].ToString();
				sharePercent = hpTable.Rows[idx]["SharePercent"].ToString();
				sharePercent = sharePercent.Replace("%", "").Trim();
				this.sprITR2CoOwnerProp_Sheet1.Cells[row, 4].Text = Conversions.ToString(Conversion.Val(sharePercent));
				row = checked((short)(row + 1));
			}
			TPITRMod1.strsql = "select * from HPTenantDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' order by HPNO";
			hpTable.Clear();
			hpTable = Connect.GetTable(TPITRMod1.strsql);
			this.sprTenantDetails_Sheet1.ClearRange(0, 0, checked(this.sprTenantDetails_Sheet1.RowCount - 1), checked(this.sprTenantDetails_Sheet1.ColumnCount - 1), true);
			row = 0;
			lastRow = checked((short)(hpTable.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (idx >= this.sprTenantDetails_Sheet1.RowCount)
				{
					this.sprTenantDetails_Sheet1.RowCount = checked(this.sprTenantDetails_Sheet1.RowCount + 1);
				}
				if (Operators.CompareString(hpTable.Rows[idx]["NameOfTenant"].ToString(), "", false) != 0 | Operators.CompareString(hpTable.Rows[idx]["PANOfTenant"].ToString(), "", false) != 0)
				{
					this.sprTenantDetails_Sheet1.Cells[row, 0].Text = hpTable.Rows[idx]["HPNo"].ToString();
					this.sprTenantDetails_Sheet1.Cells[row, 1].Text = hpTable.Rows[idx]["NameOfTenant"].ToString();
					this.sprTenantDetails_Sheet1.Cells[row, 2].Text = hpTable.Rows[idx]["PANOfTenant"].ToString();
					this.sprTenantDetails_Sheet1.Cells[row, 3].Text = hpTable.Rows[idx]["AadharOfTenant"].ToString();
					this.sprTenantDetails_Sheet1.Cells[row, 4].Text = hpTable.Rows[idx]["TANOfTenant"].ToString();
					row = checked((short)(row + 1));
				}
			}
			TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
			hpTable.Clear();
			hpTable = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(hpTable.Rows.Count - 1));
			for (row = 0; row <= lastRow; row = checked((short)(row + 1)))
			{
				if (row >= checked(this.sprDirector_Sheet1.RowCount - 1))
				{
					this.sprDirector_Sheet1.RowCount = checked(this.sprDirector_Sheet1.RowCount + 1);
				}
				this.sprDirector_Sheet1.Cells[row, 0].Text = hpTable.Rows[row]["DirName"].ToString();
				this.sprDirector_Sheet1.Cells[row, 1].Text = hpTable.Rows[row]["ComType"].ToString();
				this.sprDirector_Sheet1.Cells[row, 2].Text = hpTable.Rows[row]["DirPAN"].ToString();
				this.sprDirector_Sheet1.Cells[row, 3].Text = hpTable.Rows[row]["ShareType"].ToString();
				this.sprDirector_Sheet1.Cells[row, 4].Text = hpTable.Rows[row]["DirDIN"].ToString();
			}
			if (this.sprDirector_Sheet1.NonEmptyRowCount > 0)
			{
				this.cboDirector.Text = "Yes";
			}
			TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowID";
			hpTable.Clear();
			hpTable = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(hpTable.Rows.Count - 1));
			for (row = 0; row <= lastRow; row = checked((short)(row + 1)))
			{
				if (row >= checked(this.sprUnlisted_Sheet1.RowCount - 1))
				{
					this.sprUnlisted_Sheet1.RowCount = checked(this.sprUnlisted_Sheet1.RowCount + 1);
				}
				this.sprUnlisted_Sheet1.Cells[row, 0].Text = hpTable.Rows[row]["ComName"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 1].Text = hpTable.Rows[row]["ComType"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 2].Text = hpTable.Rows[row]["ComPAN"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 3].Value = hpTable.Rows[row]["OP_Shares"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 4].Value = hpTable.Rows[row]["OP_CostAqu"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 5].Value = hpTable.Rows[row]["Acq_Shares"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 6].Value = hpTable.Rows[row]["Acq_Date"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 7].Value = hpTable.Rows[row]["Acq_FVPS"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 8].Value = hpTable.Rows[row]["Acq_IssuePriceShare"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 9].Value = hpTable.Rows[row]["Acq_PurchasePrice"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 10].Value = hpTable.Rows[row]["ST_Shares"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 11].Value = hpTable.Rows[row]["ST_SalesPrice"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 12].Value = hpTable.Rows[row]["CB_Shares"].ToString();
				this.sprUnlisted_Sheet1.Cells[row, 13].Value = hpTable.Rows[row]["CB_Acquisition"].ToString();
			}
			if (this.sprUnlisted_Sheet1.NonEmptyRowCount > 0)
			{
				this.cboUnlisted.Text = "Yes";
			}
			if (this.dtAssesseeInfo.Rows.Count > 0 && Operators.CompareString(this.cboUnlisted.Text, "", false) == 0 & Operators.CompareString(this.cboDirector.Text, "", false) == 0 & Operators.CompareString(this.dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
			{
				this.cboUnlisted.Text = "Yes";
				this.cboDirector.Text = "Yes";
			}
			this.dblDTAAInc = 0.0;
			this.dblDTAATax = 0.0;
			double expenses = 0.0;
			double investmentIncome115E = 0.0;
			double patentIncome = 0.0;
			double carbonCreditIncome = 0.0;
			double royaltyIncome = 0.0;
			double dividendIncome = 0.0;
			double minorDividend = 0.0;
			double dividendNonResident = 0.0;
			short otherRow = 0;
			short siRow = 0;
			DateTime dividendDate = default(DateTime);
			TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,MinorNo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			DataTable osTable = Connect.GetTable(TPITRMod1.strsql);
			short lastOsRow = checked((short)(osTable.Rows.Count - 1));
			for (idx = 0; idx <= lastOsRow; idx = checked((short)(idx + 1)))
			{
				DataRow osRow = osTable.Rows[idx];
				string source = Strings.UCase(osRow["strOthIncomeSource"].ToString());
				if (Operators.CompareString(osRow["MinorNo"].ToString(), "0", false) == 0)
				{
					string info = osRow["OthIncOthInfo"].ToString();
					if (otherRow >= this.sprOSOther_Sheet1.RowCount)
					{
						this.sprOSOther_Sheet1.RowCount = checked(this.sprOSOther_Sheet1.RowCount + 1);
					}
					switch (source)
					{
						case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(11)":
							this.txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(Conversion.Val(this.txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(11)":
							this.txtIntrstSec10XISecondProviso.Text = Conversions.ToString(Conversion.Val(this.txtIntrstSec10XISecondProviso.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(12)":
							this.txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(Conversion.Val(this.txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(12)":
							this.txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(Conversion.Val(this.txtIntrstSec10XIISecondProviso.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]":
						case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]":
							royaltyIncome += Conversion.Val(osRow["OthIncome"].ToString());
							continue;
						case "OTHER DIVIDEND":
						case "DIVIDEND":
						case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
							dividendIncome += Conversion.Val(osRow["OthIncome"].ToString());
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "DIVIDEND INCOME U/S 2(22)(E)":
							this.txtDividend22e.Text = Conversions.ToString(Conversion.Val(this.txtDividend22e.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INCOME CHARGEABLE TO SPECIAL RATES IN INDIA AS PER DTAA":
						{
							TPITRMod1.strsql = "select * from OS_SPI where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
							DataTable spiTable = Connect.GetTable(TPITRMod1.strsql);
							lastRow = checked((short)(spiTable.Rows.Count - 1));
							for (short spi = 0; spi <= lastRow; spi = checked((short)(spi + 1)))
							{
								if (spi >= checked(this.sprOS2_Sheet1.RowCount - 1))
								{
									this.sprOS2_Sheet1.RowCount = checked(this.sprOS2_Sheet1.RowCount + 1);
								}
								this.sprOS2_Sheet1.Cells[spi, 0].Text = Conversions.ToString(Conversion.Val(spiTable.Rows[spi]["OSIncome"].ToString()));
								this.dblDTAAInc += Conversion.Val(spiTable.Rows[spi]["OSIncome"].ToString());
								this.dblDTAATax += Conversion.Val(spiTable.Rows[spi]["TotTax"].ToString());
								this.sprOS2_Sheet1.Cells[spi, 2].Text = spiTable.Rows[spi]["OS_CountryName"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 3].Text = spiTable.Rows[spi]["OS_CountryCode"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 4].Text = spiTable.Rows[spi]["OS_Article"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 5].Text = spiTable.Rows[spi]["RateperTreaty"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 6].Text = spiTable.Rows[spi]["TRCobtained"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 7].Text = spiTable.Rows[spi]["SecITAct"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 8].Text = spiTable.Rows[spi]["RateITAct"].ToString();
								this.sprOS2_Sheet1.Cells[spi, 9].Text = spiTable.Rows[spi]["AppRate"].ToString();
								string incType = spiTable.Rows[spi]["IncType"].ToString();
								if (Operators.CompareString(incType, "Dividend", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "1a";
									dividendIncome += Conversion.Val(spiTable.Rows[spi]["OSIncome"].ToString());
									this.sprOSAccruDtls_Sheet1.Cells[8, 5].Value = Conversion.Val(spiTable.Rows[spi]["OSIncome"].ToString());
								}
								else if (Operators.CompareString(incType, "Interest", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "1b";
									this.txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(spiTable.Rows[spi]["OSIncome"].ToString()));
								}
								else if (Operators.CompareString(incType, "Rent Income", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "1c";
									this.txtRentalIncome.Text = Conversions.ToString(Conversion.Val(this.txtRentalIncome.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
								}
								else if (Operators.CompareString(incType, "Income of the nature referred to in section 56(2)(x)", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "1d";
								}
								else if (Operators.CompareString(incType, "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "2a";
									this.txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
								}
								else if (Operators.CompareString(incType, "Any other income chargeable at special rate", false) == 0)
								{
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "2d";
								}
								else if (Operators.CompareString(incType, "Pass through income", false) == 0)
								{
									this.txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
									this.sprOS2_Sheet1.Cells[spi, 1].Text = "2e";
								}
								this.spros2_Change(null, null);
							}
							continue;
						}
						case "PPF INTEREST":
						case "INTEREST ON GOLD MONETISATION SCHEME U/S [10(15)(VI)]":
							continue;
						case "INCOME FROM OWNING RACE HORSES":
							this.txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(this.txtReceiptRaceHorse.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							this.txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Conversion.Val(osRow["OthIncExpenses"].ToString()));
							continue;
						case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
							if (Operators.CompareString(info, "From Owning or Maintaining Race Horses", false) == 0)
							{
								this.txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							else
							{
								this.txtOSDed59.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						case "DEDUCTION NOT ALLOWABLE U/S 58":
							if (Operators.CompareString(info, "From Owning or Maintaining Race Horses", false) == 0)
							{
								this.txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							else
							{
								this.txtOSDed58.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INCOME FROM PATENT U/S 115BBF":
							patentIncome += Conversion.Val(osRow["OthIncome"].ToString());
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "FAMILY PENSION":
							this.txtFamilyPension.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							this.txtDeductionUs57iia.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()) - Conversion.Val(osRow["OthIncTaxable"].ToString()));
							continue;
						case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
						case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
							if (Conversion.Val(osRow["OthIncome"].ToString()) > 0.0)
							{
								TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
								DataTable immovableTable = Connect.GetTable(TPITRMod1.strsql);
								lastRow = checked((short)(immovableTable.Rows.Count - 1));
								for (short asset = 0; asset <= lastRow; asset = checked((short)(asset + 1)))
								{
									string assetType = immovableTable.Rows[asset]["AssetType"].ToString();
									if (Operators.CompareString(assetType, "Money", false) == 0)
									{
										this.txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(immovableTable.Rows[asset]["Difference"].ToString()));
									}
									else if (Operators.CompareString(assetType, "ImmovableWithoutConsideration", false) == 0)
									{
										this.txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(immovableTable.Rows[asset]["Difference"].ToString()));
									}
									else if (Operators.CompareString(assetType, "OthWithoutConsideration", false) == 0)
									{
										this.txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(immovableTable.Rows[asset]["Difference"].ToString()));
									}
									else if (Operators.CompareString(assetType, "OthInadequateConsideration", false) == 0)
									{
										this.txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(immovableTable.Rows[asset]["Difference"].ToString()));
									}
									else
									{
										this.txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(immovableTable.Rows[asset]["Difference"].ToString()));
									}
								}
								immovableTable.Dispose();
							}
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INVESTMENT INCOME U/S 115E(A)":
							investmentIncome115E += Conversion.Val(osRow["OthIncome"].ToString());
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "BANK SAVING A/C INTEREST":
							this.txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "POST OFFICE INTEREST":
						{
							if (Operators.CompareString(osRow["OthIncOthInfo"].ToString(), "True", false) != 0)
							{
								this.txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(osRow["OthIncTaxable"].ToString()));
								expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							}
							else
							{
								this.txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(osRow["OthIncTaxable"].ToString()));
								expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							}
							if (Conversion.Val(osRow["OthIncTaxable"].ToString()) == Conversion.Val(osRow["OthIncome"].ToString()))
							{
								continue;
							}
							this.sprOtherExemptDetails_Sheet1.RowCount = checked(this.sprOtherExemptDetails_Sheet1.RowCount + 1);
							short exemptIndex = checked((short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
							if (exemptIndex < 0)
							{
								exemptIndex = 0;
							}
							else
							{
								exemptIndex = checked((short)(exemptIndex + 1));
							}
							this.sprOtherExemptDetails_Sheet1.Cells[exemptIndex, 0].Value = "OTH";
							this.sprOtherExemptDetails_Sheet1.Cells[exemptIndex, 2].Text = "Post Office Interest";
							this.sprOtherExemptDetails_Sheet1.Cells[exemptIndex, 1].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()) - Conversion.Val(osRow["OthIncTaxable"].ToString()));
							continue;
						}
						case "INTEREST FROM COOPERATIVE SOCIETY":
						case "INTEREST ON FIXED DEPOSITES":
						case "INTEREST ON FIXED(TERM) DEPOSITES":
						case "BANK FDR INTEREST":
							this.txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INTEREST ON IT REFUND":
							this.txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(this.txtOSTaxRefund.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
							carbonCreditIncome += Conversion.Val(osRow["OthIncome"].ToString());
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "INTEREST ON COMPENSATION OR ENHANCED COMPENSATION U/S 56(2)(VIII)":
							this.txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(osRow["OthIncTaxable"].ToString()));
							continue;
						case "DEEMED INCOME U/S 115BBE":
							if (Operators.CompareString(info, "Cash credits u/s 68", false) == 0)
							{
								this.txtOS68.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							else if (Operators.CompareString(info, "Unexplained investments u/s 69", false) == 0)
							{
								this.txtOS69.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							else if (Operators.CompareString(info, "Unexplained money etc. u/s 69A", false) == 0)
							{
								this.txtOS69A.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							else if (Operators.CompareString(info, "Undisclosed investments etc. u/s 69B", false) == 0)
							{
								this.txtOS69B.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							else if (Operators.CompareString(info, "Unexplained expenditurte etc. u/s 69C", false) == 0)
							{
								this.txtOS69C.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							else if (Operators.CompareString(info, "Amount borrowed or repaid on hundi u/s 69D", false) == 0)
							{
								this.txtOS69D.Text = Conversions.ToString(Conversion.Val(osRow["OthIncTaxable"].ToString()));
							}
							expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
							continue;
						case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
							if (!Strings.UCase(info).Contains("EXEMPT"))
							{
								this.txtOSPassInc.Text = Conversions.ToString(Conversion.Val(this.txtOSPassInc.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						case "RETIREMENT BENEFIT IN A NOTIFIED COUNTRY U/S 89A":
						{
							TPITRMod1.strsql = "select * from Retirementbenefit89A  where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
							DataTable benefitTable = Connect.GetTable(TPITRMod1.strsql);
							lastRow = checked((short)(benefitTable.Rows.Count - 1));
							for (short benefit = 0; benefit <= lastRow; benefit = checked((short)(benefit + 1)))
							{
								if (benefit >= checked(this.sprOS89A_Sheet1.RowCount - 1))
								{
									this.sprOS89A_Sheet1.RowCount = checked(this.sprOS89A_Sheet1.RowCount + 1);
								}
								this.sprOS89A_Sheet1.Cells[benefit, 0].Text = benefitTable.Rows[benefit]["IncDesc"].ToString();
								this.sprOS89A_Sheet1.Cells[benefit, 1].Text = benefitTable.Rows[benefit]["IncAmount"].ToString();
							}
							this.sprOS89A_Change(null, null);
							this.sprOSAccruDtls_Sheet1.Cells[9, 5].Value = Conversion.Val(this.txtOSNotified89A.Text);
							benefitTable.Dispose();
							continue;
						}
						case "RETIREMENT BENEFIT IN A OTHER THAN NOTIFIED COUNTRY U/S 89A":
							this.txtOSOthNotified89A.Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "INCOME TAXABLE DURING THE PREVIOUS YEAR ON WHICH RELIEF U/S 89A WAS CLAIMED IN ANY EARLIER PREVIOUS YEAR":
							this.txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(Conversion.Val(this.txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
						{
							dividendNonResident += Conversion.Val(osRow["OthIncome"].ToString());
							short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
							if (accrualColumn > 0)
							{
								this.sprOSAccruDtls_Sheet1.Cells[3, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						}
						case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
						{
							this.dblDividendIncome115A1AA += Conversion.Val(osRow["OthIncome"].ToString());
							short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
							if (accrualColumn > 0)
							{
								this.sprOSAccruDtls_Sheet1.Cells[4, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						}
						case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
						{
							this.dblDividendIncome115AD1I += Conversion.Val(osRow["OthIncome"].ToString());
							short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
							if (accrualColumn > 0)
							{
								this.sprOSAccruDtls_Sheet1.Cells[7, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						}
						case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
						{
							this.dblDividendIncome115AC1B += Conversion.Val(osRow["OthIncome"].ToString());
							short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
							if (accrualColumn > 0)
							{
								this.sprOSAccruDtls_Sheet1.Cells[5, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						}
						case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
						{
							this.dblDividendIncome115ACA1A += Conversion.Val(osRow["OthIncome"].ToString());
							short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
							if (accrualColumn > 0)
							{
								this.sprOSAccruDtls_Sheet1.Cells[6, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
							}
							continue;
						}
						case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
							this.txtSec562XII.Text = Conversions.ToString(Conversion.Val(this.txtSec562XII.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						case "ANY SUM RECEIVED,INCLUDING THE AMOUNT ALLOCATED BY WAY OF BONUS,AT ANY TIME DURING A PREVIOUS YEAR,UNDER A LIFE INSURANCE POLICY REFERRED TO IN SECTION 56(2)(XIII)":
							this.txtSec562XIII.Text = Conversions.ToString(Conversion.Val(this.txtSec562XIII.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
							continue;
						default:
							if (!source.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !source.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") && !Strings.UCase(info).Contains("EXEMPT"))
							{
								if (source.Contains("INTEREST"))
								{
									this.txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
									expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
								}
								else if (source.Contains("RENT"))
								{
									this.txtRentalIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtRentalIncome.Text), osRow["OthIncome"]));
									expenses = Conversions.ToDouble(Operators.AddObject(expenses, osRow["OthIncExpenses"]));
								}
								else if (Operators.CompareString(source, "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ", false) == 0)
								{
									this.txtWinningonlinegame.Text = Conversions.ToString(Conversion.Val(this.txtWinningonlinegame.Text) + Conversion.Val(osRow["OthIncome"].ToString()));
									short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
									if (accrualColumn > 0)
									{
										this.sprOSAccruDtls_Sheet1.Cells[1, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
									}
								}
								else if (source.Contains("WINNINGS"))
								{
									this.txtWinningFromLotteries.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtWinningFromLotteries.Text), osRow["OthIncome"]));
									short accrualColumn = this.AccrualColumnOf(osRow["OthIncOthInfo"].ToString());
									if (accrualColumn > 0)
									{
										this.sprOSAccruDtls_Sheet1.Cells[0, accrualColumn].Text = Conversions.ToString(Conversion.Val(osRow["OthIncome"].ToString()));
									}
								}
								else if (Conversion.Val(osRow["OthIncTaxable"].ToString()) != 0.0 & !Strings.UCase(info).Contains("EXEMPT"))
								{
									if (Strings.Len(source) > 50)
									{
										this.sprOSOther_Sheet1.Cells[otherRow, 0].Text = source.Substring(0, 49);
									}
									else
									{
										this.sprOSOther_Sheet1.Cells[otherRow, 0].Text = source;
									}
									this.sprOSOther_Sheet1.Cells[otherRow, 1].Value = Conversion.Val(osRow["OthIncome"].ToString());
									otherRow = checked((short)(otherRow + 1));
									expenses += Conversion.Val(osRow["OthIncExpenses"].ToString());
								}
							}
							break;
					}
				}
				else if (Operators.CompareString(osRow["MinorNo"].ToString(), "1", false) == 0 && (Operators.CompareString(source, "OTHER DIVIDEND", false) == 0 | Operators.CompareString(source, "DIVIDEND", false) == 0 | Operators.CompareString(source, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0))
				{
					minorDividend += Conversion.Val(osRow["OthIncome"].ToString());
				}
			}
			if (dividendNonResident != 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5A1ai";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = dividendNonResident;
				siRow = checked((short)(siRow + 1));
			}
			if (this.dblDividendIncome115A1AA > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5A1aA";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = this.dblDividendIncome115A1AA;
				siRow = checked((short)(siRow + 1));
			}
			if (this.dblDividendIncome115AC1B > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5AC1abD";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = this.dblDividendIncome115AC1B;
				siRow = checked((short)(siRow + 1));
			}
			if (this.dblDividendIncome115ACA1A > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5ACA1a";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = this.dblDividendIncome115ACA1A;
				siRow = checked((short)(siRow + 1));
			}
			if (this.dblDividendIncome115AD1I > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5AD1iDiv";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = this.dblDividendIncome115AD1I;
				siRow = checked((short)(siRow + 1));
			}
			TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			osTable = new DataTable();
			osTable = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(osTable.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				object description = RuntimeHelpers.GetObjectValue(osTable.Rows[idx]["ExpenseDescription"]);
				if (Operators.ConditionalCompareObjectEqual(description, "Depreciation", false))
				{
					this.txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(this.txtDepreciationSec57.Text) + Conversion.Val(osTable.Rows[idx]["Amount"].ToString()));
				}
				else if (Operators.ConditionalCompareObjectEqual(description, "Income claimed for relief from taxation u/s 89A", false))
				{
					this.txtIncreliefus89AOS.Text = Conversions.ToString(Conversion.Val(osTable.Rows[idx]["Amount"].ToString()));
				}
				else if (Operators.ConditionalCompareObjectEqual(description, "Dividend u/s 57(i)", false))
				{
					this.txtUsrIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(osTable.Rows[idx]["Amount"])));
				}
				else
				{
					expenses += Conversion.Val(RuntimeHelpers.GetObjectValue(osTable.Rows[idx]["Amount"]));
				}
			}
			TPITRMod1.strsql = "Select * From OthPersonIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.ToString() + "'";
			osTable = new DataTable();
			osTable = Connect.GetTable(TPITRMod1.strsql);
			int exemptRow = this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount;
			double minorSavingInterest = 0.0;
			short minorRow = 0;
			lastRow = checked((short)(osTable.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (exemptRow >= this.sprOtherExemptDetails_Sheet1.RowCount)
				{
					this.sprOtherExemptDetails_Sheet1.RowCount = checked(this.sprOtherExemptDetails_Sheet1.RowCount + 1);
				}
				if (minorRow >= this.sprMinorIncome_Sheet1.RowCount)
				{
					this.sprMinorIncome_Sheet1.RowCount = checked(this.sprMinorIncome_Sheet1.RowCount + 1);
				}
				this.sprMinorIncome_Sheet1.Cells[minorRow, 0].Text = osTable.Rows[idx]["MinorName"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 1].Text = osTable.Rows[idx]["MinorPAN"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 2].Text = osTable.Rows[idx]["MinorAadhar"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 3].Text = osTable.Rows[idx]["Relation"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value = Conversion.Val(osTable.Rows[idx]["Income"].ToString());
				this.sprMinorIncome_Sheet1.Cells[minorRow, 5].Value = "OS";
				if (!this.blnNewTaxRegime)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value)) > 1500.0)
					{
						this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value)) - 1500.0;
						minorSavingInterest += Conversion.Val(osTable.Rows[idx]["BankSavingInt80TTA"].ToString());
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 0].Value = "OTH";
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 2].Text = "Minor Income Exempt u/s 10(32)";
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 1].Text = Conversions.ToString(1500);
						exemptRow = checked(exemptRow + 1);
					}
					else
					{
						this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value = 0;
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 0].Value = "OTH";
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 2].Text = "Minor Income Exempt u/s 10(32)";
						this.sprOtherExemptDetails_Sheet1.Cells[exemptRow, 1].Text = Conversions.ToString(Conversion.Val(osTable.Rows[idx]["Income"].ToString()));
						exemptRow = checked(exemptRow + 1);
					}
				}
				minorRow = checked((short)(minorRow + 1));
			}
			TPITRMod1.strsql = "select * from SpouseDtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			osTable = new DataTable();
			osTable = Connect.GetTable(TPITRMod1.strsql);
			lastRow = checked((short)(osTable.Rows.Count - 1));
			for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
			{
				if (minorRow >= this.sprMinorIncome_Sheet1.RowCount)
				{
					this.sprMinorIncome_Sheet1.RowCount = checked(this.sprMinorIncome_Sheet1.RowCount + 1);
				}
				this.sprMinorIncome_Sheet1.Cells[minorRow, 0].Text = osTable.Rows[idx]["SpouseName"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 1].Text = osTable.Rows[idx]["SpousePAN"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 2].Text = osTable.Rows[idx]["SpouseAadhar"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 3].Text = osTable.Rows[idx]["SpouseRelation"].ToString();
				this.sprMinorIncome_Sheet1.Cells[minorRow, 4].Value = Conversion.Val(osTable.Rows[idx]["SpouseAmt"].ToString());
				this.sprMinorIncome_Sheet1.Cells[minorRow, 5].Value = "OS";
				minorRow = checked((short)(minorRow + 1));
			}
			if (this.dtTaxDetails.Rows.Count > 0)
			{
				this.txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + minorSavingInterest);
				if (Conversion.Val(this.dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - minorSavingInterest - minorDividend != 0.0)
				{
					otherRow = checked((short)this.sprOSOther_Sheet1.NonEmptyRowCount);
					if (otherRow >= this.sprOSOther_Sheet1.RowCount)
					{
						this.sprOSOther_Sheet1.RowCount = checked(this.sprOSOther_Sheet1.RowCount + 1);
					}
					this.sprOSOther_Sheet1.Cells[otherRow, 0].Text = "Minor Income";
					if (Conversion.Val(this.dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - minorSavingInterest - minorDividend > 0.0)
					{
						this.sprOSOther_Sheet1.Cells[otherRow, 1].Text = Conversions.ToString(Conversion.Val(this.dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - minorSavingInterest - minorDividend);
					}
					else if (Conversion.Val(this.dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - minorSavingInterest - minorDividend < 0.0 & minorDividend > 0.0)
					{
						minorDividend = minorDividend + Conversion.Val(this.dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - minorSavingInterest - minorDividend;
					}
					else
					{
						this.sprOSOther_Sheet1.Cells[otherRow, 1].Text = Conversions.ToString(0);
					}
				}
			}
			this.txtDividendOthThan22e.Text = Conversions.ToString(dividendIncome + minorDividend);
			if (royaltyIncome != 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5A1bA";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = royaltyIncome;
				siRow = checked((short)(siRow + 1));
			}
			if (investmentIncome115E > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5Ea";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = investmentIncome115E;
				siRow = checked((short)(siRow + 1));
			}
			if (carbonCreditIncome > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5BBG";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = carbonCreditIncome;
				siRow = checked((short)(siRow + 1));
			}
			if (patentIncome > 0.0)
			{
				if (siRow >= checked(this.sprOSSI_Sheet1.RowCount - 1))
				{
					this.sprOSSI_Sheet1.RowCount = checked(this.sprOSSI_Sheet1.RowCount + 1);
				}
				this.sprOSSI_Sheet1.Cells[siRow, 0].Value = "5BBF";
				this.sprOSSI_Sheet1.Cells[siRow, 1].Value = patentIncome;
				siRow = checked((short)(siRow + 1));
			}
			this.txtExpensesSec57.Text = Conversions.ToString(expenses);
			this.sprOSOther_Change(null, null);
			this.sprOSSI_Change(null, null);
			if (Conversion.Val(this.txtDividendOthThan22e.Text) > 0.0)
			{
				TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
				osTable = new DataTable();
				osTable = Connect.GetTable(TPITRMod1.strsql);
				lastRow = checked((short)(osTable.Rows.Count - 1));
				for (idx = 0; idx <= lastRow; idx = checked((short)(idx + 1)))
				{
					if (Information.IsDate(osTable.Rows[idx]["DividentDate"].ToString()))
					{
						dividendDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(osTable.Rows[idx]["DividentDate"].ToString()), "dd/MM/yyyy"));
					}
					if (DateTime.Compare(dividendDate, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
					{
						this.sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(osTable.Rows[idx]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividendDate, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
					{
						this.sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(osTable.Rows[idx]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividendDate, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
					{
						this.sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(osTable.Rows[idx]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividendDate, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) < 0)
					{
						this.sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(osTable.Rows[idx]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividendDate, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1.0).ToString())) <= 0)
					{
						this.sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(osTable.Rows[idx]["DividentInc"].ToString()));
					}
				}
				dividendIncome += minorDividend;
				short column = 5;
				do
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, column].Value)) > 0.0 & dividendIncome > 0.0)
					{
						if (dividendIncome > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, column].Value)))
						{
							dividendIncome -= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, column].Value));
						}
						else
						{
							this.sprOSAccruDtls_Sheet1.Cells[1, column].Value = dividendIncome;
							dividendIncome = 0.0;
						}
					}
					else
					{
						this.sprOSAccruDtls_Sheet1.Cells[1, column].Value = 0;
					}
					column = checked((short)(column - 1));
				}
				while (column >= 1);
			}
			osTable.Dispose();
			this.FillScheduleCG();
			this.CalculateTotalCG();
			this.FillDeductionDetails();
			this.FillExemptIncome();
			this.FillScheduleCYLA_BFLA_CFL();
			this.FillScheduleSI();
			if (!this.blnNewTaxRegime)
			{
				this.FillDonations();
			}
			this.FillDeduction80GGC_80DD_80U();
			this.FillScheduleTDS();
			this.FillTaxDetails();
			this.FillOtherSchedule();
			TPITRMod1.strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			this.cboYNOutsideIndia.Text = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
		}

		private short AccrualColumnOf(string period)
		{
			if (Operators.CompareString(period, "Up to 15/6", false) == 0)
			{
				return 1;
			}
			if (Operators.CompareString(period, "From 16/6 to 15/9", false) == 0)
			{
				return 2;
			}
			if (Operators.CompareString(period, "From 16/9 to 15/12", false) == 0)
			{
				return 3;
			}
			if (Operators.CompareString(period, "From 16/12 to 15/3", false) == 0)
			{
				return 4;
			}
			if (Operators.CompareString(period, "From 16/3 to 31/3", false) == 0)
			{
				return 5;
			}
			return 0;
		}
	}
}

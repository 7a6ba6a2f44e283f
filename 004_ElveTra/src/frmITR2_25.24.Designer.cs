using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.ComponentModel;
using System.Data;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Remote;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Microsoft.VisualBasic.Logging;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void FillFromDataBase_Bank_Sal_HP_OS()
        {
            short i;
            short j = 0;
            short k = 0;
            short n;
            double dblOthPeriod = default;
            double dblOth111A = default;
            double dblOth112C = default;
            double dblOth11AC = default;
            double dblOth115A = default;
            double dblOth115BBDA = default;
            double dblOth115BBF = default;
            double dblOth115BBG = default;
            double dblOthDivMinor = default;
            double dblTemp;
            short indOS;
            DateTime dtOthPeriodIO = default;
            DateTime dtOthPeriodIIO = default;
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
            // -----------------------AssesseeInfo------------------------------
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                txtFirstName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["FirstName"].ToString());
                txtMiddleName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["MiddleName"].ToString());
                txtLastName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["LastName"].ToString());
                cboStatus.Text = dtAssesseeInfo.Rows[0]["Status"].ToString();
                txtPAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
                mskDOB.Text = dtAssesseeInfo.Rows[0]["DOB"].ToString();
                cboResStatus.Text = dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString();
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
                if (blnNewTaxRegime == true)
                {
                    TPITRMod1.dblExemptionSlab = 300000d;
                }
                if ((cboStatus.Text ?? "") == "HUF")
                {
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows[0]["AuthPAN"].ToString();
                    txtFullName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthName"].ToString());
                    txtFatherName.Text = Strings.Trim(dtAssesseeInfo.Rows[0]["AuthFName"].ToString());
                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "K-Karta", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    if ((cboCapacity.Text ?? "") == "Karta")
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
                    if ((dtAssesseeInfo.Rows[0]["RepFlag"].ToString() ?? "") == "True")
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

                    cboCapacity.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtAssesseeInfo.Rows[0]["AuthCap"].ToString(), "", false) == 0, "S-Self", dtAssesseeInfo.Rows[0]["AuthCap"].ToString()));
                    mskFormDate.Text = Strings.Format(DateTime.Now.Date, "dd/MM/yyyy");
                }

                if ((Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "", false) == 0) | (Operators.CompareString(dtAssesseeInfo.Rows[0]["ResAddressFlag"].ToString(), "False", false) == 0))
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

                if ((Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0))
                {
                    cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
                }
                else
                {
                    cboCountry.Text = "India";
                }

                txtMobileNo1.Text = dtAssesseeInfo.Rows[0]["PAMobileNo"].ToString();
                txtMobileNo2.Text = dtAssesseeInfo.Rows[0]["RAMobile"].ToString();
                txtEmail1.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eFileMail"].ToString());
                txtEmail2.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["eMail2"].ToString());
                txtAadharNo.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharNo"].ToString());
                txtAadharId.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["AadharEnrollId"].ToString());
                txtZipCode.Text = TPITRMod1.TrimSpaces(dtAssesseeInfo.Rows[0]["ZipCode"].ToString());
                strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
                if ((Operators.CompareString(dtAssesseeInfo.Rows[0]["RepFlag"].ToString(), "True", false) == 0))
                {
                    cboRep.Text = "Yes";
                    txtReprName.Text = dtAssesseeInfo.Rows[0]["RepName"].ToString();
                    txtReprAddress.Text = dtAssesseeInfo.Rows[0]["RepAdd"].ToString();
                    mskReprPAN.Text = dtAssesseeInfo.Rows[0]["RepPAN"].ToString();
                    cboRepCapacity.Text = dtAssesseeInfo.Rows[0]["RepCapacity"].ToString();
                }

                if ((Operators.CompareString(dtAssesseeInfo.Rows[0]["FPIApplicable"].ToString(), "Yes", false) == 0))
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
                cboITRDueDate.SelectedIndex = 0;
            }
            // *****************************************************************************************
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
                if (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0)
                {
                    txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")[0]["KeyValue"].ToString();
                    if (!string.IsNullOrEmpty(txtIntemediaryName.Text.Trim()))
                    {
                        chkERI.Checked = true;
                    }
                }
                if (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                {
                    txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
                }
            }
            // -----------------------Bank Details Fill
            TPITRMod1.strsql = "select * from Bank where AssesseeNo=" + TPITRMod1.intAssesseeNo;
            var dtBank = Connect.GetTable(TPITRMod1.strsql);
            var intLastBank = (short)(dtBank.Rows.Count - 1);
            for (i = 0; i <= intLastBank; i++)
            {
                if ((Strings.Len(dtBank.Rows[i]["SWIFTCode"].ToString()) > 2))
                {
                    if ((j >= sprBankForeign.Sheets[0].RowCount - 1))
                        sprBankForeign.Sheets[0].RowCount += 1;
                    sprBankForeign.Sheets[0].Cells[j, 0].Text = Strings.Trim(dtBank.Rows[i]["SWIFTCode"].ToString());
                    sprBankForeign.Sheets[0].Cells[j, 1].Text = dtBank.Rows[i]["BankName"].ToString();
                    sprBankForeign.Sheets[0].Cells[j, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
                    sprBankForeign.Sheets[0].Cells[j, 3].Text = dtBank.Rows[i]["CountryName"].ToString();
                    j = (short)(j + 1);
                }
                else
                {
                    if ((k >= sprSchBA.Sheets[0].RowCount - 1))
                        sprSchBA.Sheets[0].RowCount += 1;
                    sprSchBA.Sheets[0].Cells[k, 0].Text = Strings.Trim(dtBank.Rows[i]["IFSCCode"].ToString());
                    sprSchBA.Sheets[0].Cells[k, 1].Text = dtBank.Rows[i]["BankName"].ToString();
                    sprSchBA.Sheets[0].Cells[k, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
                    if (dtBank.Rows.Count == 1)
                    {
                        sprSchBA.Sheets[0].Cells[k, 3].Text = "Yes";
                    }
                    else if ((Operators.CompareString(dtBank.Rows[i]["ECS"].ToString(), "Y", false) == 0))
                    {
                        sprSchBA.Sheets[0].Cells[k, 3].Text = "Yes";
                    }
                    else
                    {
                        sprSchBA.Sheets[0].Cells[k, 3].Text = "No";
                    }
                    sprSchBA.Sheets[0].Cells[k, 4].Text = dtBank.Rows[i]["AccountType"].ToString();
                    k = (short)(k + 1);
                }
            }
            // -----------------------SchBBank Details Fill
            TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" + TPITRMod1.intAssesseeNo;
            dtBank.Clear();
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            var intLastSchB = (short)(dtBank.Rows.Count - 1);
            for (i = 0; i <= intLastSchB; i++)
            {
                if ((k >= sprSchBA.Sheets[0].RowCount - 1))
                    sprSchBA.Sheets[0].RowCount += 1;
                if ((j >= sprBankForeign.Sheets[0].RowCount - 1))
                    sprBankForeign.Sheets[0].RowCount += 1;
                if ((Strings.Len(Strings.Trim(dtBank.Rows[i]["SWIFTCode"].ToString())) > 2))
                {
                    sprBankForeign.Sheets[0].Cells[j, 0].Text = Strings.Trim(dtBank.Rows[i]["SWIFTCode"].ToString());
                    sprBankForeign.Sheets[0].Cells[j, 1].Text = dtBank.Rows[i]["BankName"].ToString();
                    sprBankForeign.Sheets[0].Cells[j, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
                    sprBankForeign.Sheets[0].Cells[j, 3].Text = dtBank.Rows[i]["CountryName"].ToString();
                    j = (short)(j + 1);
                }
                else
                {
                    sprSchBA.Sheets[0].Cells[k, 0].Text = dtBank.Rows[i]["IFSC"].ToString();
                    sprSchBA.Sheets[0].Cells[k, 1].Text = dtBank.Rows[i]["BankName"].ToString();
                    sprSchBA.Sheets[0].Cells[k, 2].Text = dtBank.Rows[i]["AccountNumber"].ToString();
                    sprSchBA.Sheets[0].Cells[k, 4].Text = dtBank.Rows[i]["BalanceAmount"].ToString();
                    sprSchBA.Sheets[0].Cells[k, 3].Text = "No";
                    k = (short)(k + 1);
                }
            }
            if (k > 0)
            {
                cboBankFlag.Text = "Yes";
            }
            // -----------------------Seven Provision 139(1)(Ass_ResidentStatus)
            if ((Operators.CompareString(cboStatus.Text, "HUF", false) != 0))
            {
                TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtBank = new DataTable();
                dtBank = Connect.GetTable(TPITRMod1.strsql);
                if (dtBank.Rows.Count > 0)
                {
                    var temp = dtBank.Rows[0]["SubResStatus"].ToString();
                    if ((temp ?? "") == "section 6(1)(a)")
                    {
                        cboSubResident.SelectedIndex = 0;
                    }
                    else if ((temp ?? "") == "section 6(1)(c)")
                    {
                        cboSubResident.SelectedIndex = 1;
                    }
                    else if ((temp ?? "") == "section 6(6)(a)")
                    {
                        cboSubResident.SelectedIndex = 0;
                    }
                    else if ((temp ?? "") == "729 Days section 6(6)(a)")
                    {
                        cboSubResident.SelectedIndex = 1;
                    }
                    else
                    {
                        cboSubResident.SelectedIndex = 0;
                    }

                    cboNonResJuri.Text = dtBank.Rows[0]["Non_Res_Juri"].ToString();
                    txtNonResTIN.Text = dtBank.Rows[0]["Non_Res_TIN"].ToString();
                    txtNonResPeriod.Text = dtBank.Rows[0]["Non_Res_POI_TotPeriod"].ToString();
                    txtNonResTIN2.Text = dtBank.Rows[0]["Non_Res_POI_TIN"].ToString();
                }
            }
            dtBank.Dispose();
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            if (dtBank.Rows.Count > 0)
            {
                cboSevenProvo.Text = dtBank.Rows[0]["SevenProvo139YN"].ToString();
                cboDiposited1Crore.Text = dtBank.Rows[0]["Deposited1CroreYN"].ToString();
                txtDiposited1Crore.Text = dtBank.Rows[0]["Deposited1CroreAmt"].ToString();
                cboTravelExpenses.Text = dtBank.Rows[0]["TravelExpensesYN"].ToString();
                txtTravelExpenses.Text = dtBank.Rows[0]["TravelExpensesAmt"].ToString();
                cboElectric.Text = dtBank.Rows[0]["ElectricYN"].ToString();
                txtElectric.Text = dtBank.Rows[0]["ElectricAmt"].ToString();
            }
            else
            {
                cboSevenProvo.Text = "No";
            }

            dtBank.Dispose();
            // -----------------------Salary  Fill
            i = 0;
            j = 0;
            k = 0;
            n = 0;
            // *****Salary*******
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            var dtSalary = Connect.GetTable(TPITRMod1.strsql);
            if (dtSalary.Rows.Count > 0)
            {
                TPITRMod1.strsql = "Select * from Sal_17desc where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                var dtSalDesc = Connect.GetTable(TPITRMod1.strsql);
                var intLastSalary = (short)(dtSalary.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastSalary; indOS++)
                {
                    if ((indOS >= sprSalary.Sheets[0].RowCount - 1))
                        sprSalary.Sheets[0].RowCount += 1;
                    sprSalary.Sheets[0].Cells[indOS, 0].Text = dtSalary.Rows[indOS]["EmployerName"].ToString();
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId='" + dtSalary.Rows[indOS]["EmployerId"].ToString() + "'";
                    var dttemp = Connect.GetTable(TPITRMod1.strsql);
                    if (dttemp.Rows.Count > 0)
                    {
                        sprSalary.Sheets[0].Cells[indOS, 1].Text = dttemp.Rows[0]["TAN"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 14].Text = dttemp.Rows[0]["EmpAddress"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 15].Text = dttemp.Rows[0]["EmpCity"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 16].Text = dttemp.Rows[0]["EmpState"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 17].Text = dttemp.Rows[0]["PIN"].ToString();
                    }

                    if ((Operators.CompareString(sprSalary.Sheets[0].Cells[indOS, 13].Text, "", false) == 0))
                    {
                        if ((Operators.CompareString(dtAssesseeInfo.Rows[0]["EmpCat"].ToString(), "GOVT.", false) == 0))
                        {
                            sprSalary.Sheets[0].Cells[indOS, 13].Text = "Government";
                        }
                        else
                        {
                            sprSalary.Sheets[0].Cells[indOS, 13].Text = dtAssesseeInfo.Rows[0]["EmpCat"].ToString();
                        }
                    }
                    var dr = dtSalDesc.Select("SalType='17(1)' and  EmployerId=" + (indOS + 1));
                    for (i = 0; i < dr.Length; i++)
                    {
                        DataRow dr2 = dr[i];
                        if ((j >= sprsal171.Sheets[0].RowCount - 1))
                            sprsal171.Sheets[0].RowCount += 1;
                        sprsal171.Sheets[0].Cells[j, 0].Text = Conversions.ToString(indOS + 1);
                        sprsal171.Sheets[0].Cells[j, 1].Text = dr2["AllowDesc"].ToString();
                        if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareString(sprsal171.Sheets[0].Cells[j, 1].Text, "", false) == 0, Operators.CompareObjectEqual(sprsal171.Sheets[0].Cells[j, 1].Value, "OTH", false))))
                        {
                            sprsal171.Sheets[0].Cells[j, 1].Value = "OTH";
                            sprsal171.Sheets[0].Cells[j, 3].Text = dr2["AllowDesc"].ToString();
                        }

                        sprsal171.Sheets[0].Cells[j, 2].Text = dr2["AllowAmount"].ToString();
                        j = (short)(j + 1);
                    }

                    sprSalary.Sheets[0].Cells[indOS, 2].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["SalaryProvision"].ToString()));
                    dr = dtSalDesc.Select("SalType='17(2)' and  EmployerId=" + (indOS + 1));
                    for (i = 0; i < dr.Length; i++)
                    {
                        DataRow dr2 = dr[i];
                        if ((k >= sprSal172.Sheets[0].RowCount - 1))
                            sprSal172.Sheets[0].RowCount += 1;
                        sprSal172.Sheets[0].Cells[k, 0].Text = Conversions.ToString(indOS + 1);
                        sprSal172.Sheets[0].Cells[k, 1].Text = dr2["AllowDesc"].ToString();
                        if ((Operators.CompareString(sprSal172.Sheets[0].Cells[k, 1].Text, "", false) == 0) & (Operators.CompareString(dr2["AllowDesc"].ToString(), "", false) != 0))
                        {
                            sprSal172.Sheets[0].Cells[k, 1].Value = "OTH";
                            sprSal172.Sheets[0].Cells[k, 3].Text = dr2["AllowDesc"].ToString();
                        }

                        sprSal172.Sheets[0].Cells[k, 2].Text = dr2["AllowAmount"].ToString();
                        k = (short)(k + 1);
                    }

                    sprSalary.Sheets[0].Cells[indOS, 4].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["ValuePerk"].ToString()));
                    dr = dtSalDesc.Select("SalType='17(3)' and  EmployerId=" + (indOS + 1));
                    for (i = 0; i < dr.Length; i++)
                    {
                        DataRow dr2 = dr[i];
                        if ((n >= sprSal173.Sheets[0].RowCount - 1))
                            sprSal173.Sheets[0].RowCount += 1;
                        sprSal173.Sheets[0].Cells[n, 0].Text = Conversions.ToString(indOS + 1);
                        sprSal173.Sheets[0].Cells[n, 1].Text = dr2["AllowDesc"].ToString();
                        if ((Operators.CompareString(sprSal173.Sheets[0].Cells[n, 1].Text, "", false) == 0) & (Operators.CompareString(dr2["AllowDesc"].ToString(), "", false) != 0))
                        {
                            sprSal173.Sheets[0].Cells[n, 1].Value = "OTH";
                            sprSal173.Sheets[0].Cells[n, 3].Text = dr2["AllowDesc"].ToString();
                        }

                        sprSal173.Sheets[0].Cells[n, 2].Text = dr2["AllowAmount"].ToString();
                        n = (short)(n + 1);
                    }

                    sprSalary.Sheets[0].Cells[indOS, 6].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["ProfitLieo"].ToString()));
                    sprSalary.Sheets[0].Cells[indOS, 8].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["IncomeNotified89A"].ToString()));
                    sprSalary.Sheets[0].Cells[indOS, 10].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["IncomeNotifiedOther89A"].ToString()));
                    sprSalary.Sheets[0].Cells[indOS, 11].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["Relief89AClaimed"].ToString()));
                    if (Conversion.Val(sprSalary.Sheets[0].Cells[indOS, 8].Value) > 0)
                    {
                        dr = dtSalDesc.Select("SalType='89A' and  EmployerId=" + (indOS + 1));
                        for (i = 0; i < dr.Length; i++)
                        {
                            DataRow dr2 = dr[i];
                            DataRow dr89A = dtSal_89A.NewRow();
                            dr89A["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr89A["AY"] = TPITRMod1.strAY;
                            dr89A["Description"] = sprSalary.Sheets[0].Cells[0, 8].Tag;
                            dr89A["Col1"] = indOS + 1;
                            dr89A["Col2"] = clsITRItems.Get89ACountry(dr2["AllowDesc"].ToString());
                            dr89A["Col3"] = dr2["AllowAmount"].ToString();
                            dtSal_89A.Rows.Add(dr89A);
                        }
                    }

                    sprSalary.Sheets[0].Cells[indOS, 13].Text = dtSalary.Rows[indOS]["EmplomentType"].ToString();
                    if (indOS == 0)
                    {
                        txtSal16ia.Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["Relief89"].ToString()));
                    }
                    if (blnNewTaxRegime == true)
                    {
                        if ((Conversion.Val(txtSal16ia.Text) > 75001d))
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else if ((Conversion.Val(txtSal16ia.Text) > 50001d))
                    {
                        txtSal16ia.Text = Conversions.ToString(50000);
                    }
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtSalary.Rows[indOS]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtSalary.Rows[indOS]["EntertainmentAllow"].ToString()));
                }
                // ***Other Allowance10
                TPITRMod1.strsql = "Select * FROM SalAllow10 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                dtSalary.Clear();
                dtSalary = Connect.GetTable(TPITRMod1.strsql);
                i = 0;
                var intLastAllow = (short)(dtSalary.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastAllow; indOS++)
                {
                    if ((i >= sprOtherAllowanceDetails.Sheets[0].RowCount - 1))
                        sprOtherAllowanceDetails.Sheets[0].RowCount += 1;
                    if (dtSalary.Rows[indOS]["AllowDesc"].ToString().StartsWith("Sec"))
                    {
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 0].Text = dtSalary.Rows[indOS]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 2].Text = "";
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 1].Value = Conversion.Val(dtSalary.Rows[indOS]["AllowAmount"].ToString());
                        i = (short)(i + 1);
                    }
                    else if ((Operators.CompareString(dtSalary.Rows[indOS]["AllowDesc"].ToString(), "Income claimed for relief from taxation u/s 89A", false) == 0))
                    {
                        txtIncreliefus89A.Text = Conversions.ToString(Conversion.Val(txtIncreliefus89A.Text) + Conversion.Val(dtSalary.Rows[indOS]["AllowAmount"].ToString()));
                    }
                    else
                    {
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 0].Value = "OTH";
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 2].Text = dtSalary.Rows[indOS]["AllowDesc"].ToString();
                        sprOtherAllowanceDetails.Sheets[0].Cells[i, 1].Value = Conversion.Val(dtSalary.Rows[indOS]["AllowAmount"].ToString());
                        i = (short)(i + 1);
                    }
                }
                sprOtherAllowanceDetails_Change(null, null);
            }

            else
            {
                TPITRMod1.strsql = "Select * from SalBasicAllowances where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmployerId";
                var dtBasic = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from SalMain where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by EmoloyerNo";
                dtSalary = new DataTable();
                dtSalary = Connect.GetTable(TPITRMod1.strsql);
                i = 0;
                var intLastSalMain = (short)(dtSalary.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastSalMain; indOS++)
                {
                    double dblExemptAllow = 0.0d;
                    if ((indOS >= sprSalary.Sheets[0].RowCount - 1))
                        sprSalary.Sheets[0].RowCount += 1;
                    txtSal16ia.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(dtSalary.Rows[indOS]["StandardDed"].ToString()));
                    if (blnNewTaxRegime == true)
                    {
                        if ((Conversion.Val(txtSal16ia.Text) > 75001d))
                        {
                            txtSal16ia.Text = Conversions.ToString(75000);
                        }
                    }
                    else if ((Conversion.Val(txtSal16ia.Text) > 50001d))
                    {
                        txtSal16ia.Text = Conversions.ToString(50000);
                    }
                    txtSal16iii.Text = Conversions.ToString(Conversion.Val(txtSal16iii.Text) + Conversion.Val(dtSalary.Rows[indOS]["ProfTax"].ToString()));
                    txtSal16ii.Text = Conversions.ToString(Conversion.Val(txtSal16ii.Text) + Conversion.Val(dtSalary.Rows[indOS]["EntAllowances"].ToString()));
                    sprSalary.Sheets[0].Cells[indOS, 13].Text = dtSalary.Rows[indOS]["EmpType"].ToString();
                    // Employer Details from SalaryMain
                    TPITRMod1.strsql = "Select * FROM EmployerDetails WHERE EmpId =" + dtSalary.Rows[indOS]["EmployerId"].ToString();
                    var dttemp = new DataTable();
                    dttemp = Connect.GetTable(TPITRMod1.strsql);
                    if (dttemp.Rows.Count > 0)
                    {
                        sprSalary.Sheets[0].Cells[indOS, 0].Text = dttemp.Rows[0]["EmpName"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 1].Text = dttemp.Rows[0]["TAN"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 14].Text = dttemp.Rows[0]["EmpAddress"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 15].Text = dttemp.Rows[0]["EmpCity"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 16].Text = dttemp.Rows[0]["EmpState"].ToString();
                        sprSalary.Sheets[0].Cells[indOS, 17].Text = dttemp.Rows[0]["PIN"].ToString();
                    }
                    dttemp.Dispose();
                    var clsSal19 = new clsList2019();
                    var dr = dtBasic.Select("EmployerId=" + dtSalary.Rows[indOS]["EmoloyerNo"].ToString());
                    dblTemp = 0d;
                    foreach (var dr2 in dr)
                    {
                        if ((i >= sprsal171.Sheets[0].RowCount - 1))
                            sprsal171.Sheets[0].RowCount += 1;
                        sprsal171.Sheets[0].Cells[i, 0].Text = dr2["EmployerId"].ToString();
                        sprsal171.Sheets[0].Cells[i, 1].Text = clsSal19.SalatyItem(dr2["SalDetails"].ToString());
                        sprsal171.Sheets[0].Cells[i, 2].Text = dr2["SalTotal"].ToString();
                        if ((Operators.CompareString(sprsal171.Sheets[0].Cells[i, 1].Text, "Others", false) == 0) | (Operators.CompareString(sprsal171.Sheets[0].Cells[i, 1].Text, "Other Allowance", false) == 0))
                        {
                            sprsal171.Sheets[0].Cells[i, 3].Text = dr2["SalDetails"].ToString();
                        }

                        dblTemp = dblTemp + Conversion.Val(dr2["SalTotal"].ToString());
                        i = (short)(i + 1);
                        // **** Exempt Allowance
                        if ((Conversion.Val(dr2["Exempt"].ToString()) != 0d))
                        {
                            if ((j >= sprOtherAllowanceDetails.Sheets[0].RowCount - 1))
                                sprOtherAllowanceDetails.Sheets[0].RowCount += 1;
                            sprOtherAllowanceDetails.Sheets[0].Cells[j, 0].Value = "OTH";
                            sprOtherAllowanceDetails.Sheets[0].Cells[j, 2].Text = dr2["SalDetails"].ToString();
                            sprOtherAllowanceDetails.Sheets[0].Cells[j, 1].Value = Conversion.Val(dr2["Exempt"].ToString());
                            dblExemptAllow = dblExemptAllow + Conversion.Val(dr2["Exempt"].ToString());
                            j = (short)(j + 1);
                        }
                    }
                    if ((dblTemp != (double)Conversion.Val(dtSalary.Rows[indOS]["BasicAndAllo"].ToString())))
                    {
                        if ((i >= sprsal171.Sheets[0].RowCount - 1))
                            sprsal171.Sheets[0].RowCount += 1;
                        sprsal171.Sheets[0].Cells[i, 0].Text = dtSalary.Rows[indOS]["EmoloyerNo"].ToString();
                        sprsal171.Sheets[0].Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["BasicAndAllo"].ToString()) - dblTemp);
                        i = (short)(i + 1);
                    }
                    if ((dblExemptAllow != (double)Conversion.Val(dtSalary.Rows[indOS]["AllowanceExempt"].ToString())))
                    {
                        if ((j >= sprOtherAllowanceDetails.Sheets[0].RowCount - 1))
                            sprOtherAllowanceDetails.Sheets[0].RowCount += 1;
                        sprOtherAllowanceDetails.Sheets[0].Cells[j, 0].Value = "OTH";
                        sprOtherAllowanceDetails.Sheets[0].Cells[j, 2].Text = "Other Allowance";
                        sprOtherAllowanceDetails.Sheets[0].Cells[j, 1].Value = Conversion.Val(dtSalary.Rows[indOS]["AllowanceExempt"].ToString()) - dblExemptAllow;
                        j = (short)(j + 1);
                    }
                    sprsal171_Change(null, null);
                    if ((Conversion.Val(dtSalary.Rows[indOS]["Perquisite"].ToString()) != 0d))
                    {
                        sprSal172.Sheets[0].RowCount += 1;
                        sprSal172.Sheets[0].Cells[0, 0].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["EmoloyerNo"].ToString()));
                        sprSal172.Sheets[0].Cells[0, 1].Text = "Others";
                        sprSal172.Sheets[0].Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtSalary.Rows[indOS]["Perquisite"].ToString()));
                        sprSal172.Sheets[0].Cells[0, 3].Text = "Other Allowance";
                    }
                    sprsal172_Change(null, null);
                    sprOtherAllowanceDetails_Change(null, null);
                }
            }

            sprSalary_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSalary), 0, 0));
            // -----------------------HP  Fill(House property)
            TPITRMod1.strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' order by SrNo";
            sprHouseProperty.Sheets[0].ClearRange(0, 1, sprHouseProperty.Sheets[0].RowCount - 1, sprHouseProperty.Sheets[0].ColumnCount - 1, true);
            var dtHouseadd = new DataTable();
            dtHouseadd = Connect.GetTable(TPITRMod1.strsql);
            if (dtHouseadd.Rows.Count > 0)
            {
                var intLastHP = (short)(dtHouseadd.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastHP; indOS++)
                {
                    var strLetOutValue = "";
                    if ((indOS + 1) >= sprHouseProperty.Sheets[0].ColumnCount)
                    {
                        HPAdvanceNext();
                    }
                    dblTemp = 0;
                    sprHouseProperty.Sheets[0].Cells[0, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["Address"].ToString();
                    sprHouseProperty.Sheets[0].Cells[1, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["City"].ToString();
                    sprHouseProperty.Sheets[0].Cells[2, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["State"].ToString();
                    sprHouseProperty.Sheets[0].Cells[3, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["Pin"].ToString();
                    if ((Operators.CompareString(dtHouseadd.Rows[indOS]["CountryName"].ToString(), "", false) == 0))
                    {
                        sprHouseProperty.Sheets[0].Cells[20, (int)(indOS + 1)].Text = "INDIA-91";
                    }
                    else
                    {
                        sprHouseProperty.Sheets[0].Cells[20, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["CountryName"].ToString();
                    }

                    sprHouseProperty.Sheets[0].Cells[21, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["ZipCode"].ToString();
                    if ((Operators.CompareString(dtHouseadd.Rows[indOS]["PropertyOwner"].ToString(), "", false) != 0))
                    {
                        sprHouseProperty.Sheets[0].Cells[22, (int)(indOS + 1)].Text = dtHouseadd.Rows[indOS]["PropertyOwner"].ToString();
                    }
                    else
                    {
                        sprHouseProperty.Sheets[0].Cells[22, (int)(indOS + 1)].Value = "SE";
                    }

                    sprHouseProperty.Sheets[0].Cells[4, (int)(indOS + 1)].Value = Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtHouseadd.Rows[indOS]["IsPropertyCoOwned"])), false, RuntimeHelpers.GetObjectValue(dtHouseadd.Rows[indOS]["IsPropertyCoOwned"]));
                    var strTemp = dtHouseadd.Rows[indOS]["YourPercentage"].ToString();
                    strTemp = strTemp.Replace("%", "").Trim();
                    sprHouseProperty.Sheets[0].Cells[5, (int)(indOS + 1)].Value = Conversion.Val(strTemp) / 100d;
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sprHouseProperty.Sheets[0].Cells[4, indOS + 1].Value, "False", false), Operators.CompareString(sprHouseProperty.Sheets[0].Cells[4, indOS + 1].Text, "", false) == 0)))
                    {
                        sprHouseProperty.Sheets[0].Cells[5, (int)(indOS + 1)].Value = 1;
                    }

                    if ((Conversion.Val(dtHouseadd.Rows[indOS]["PercentLetOut"].ToString()) > 0d))
                    {
                        sprHouseProperty.Sheets[0].Cells[6, (int)(indOS + 1)].Text = "Let Out";
                        strLetOutValue = Conversions.ToString(Conversion.Val(dtHouseadd.Rows[indOS]["PercentLetOut"].ToString()));
                    }
                    else if ((Conversion.Val(dtHouseadd.Rows[indOS]["PercentSO"].ToString()) > 0d))
                    {
                        if ((Operators.CompareString(dtHouseadd.Rows[indOS]["DeemedTobeLetout"].ToString(), "Deemed to be let out", false) == 0))
                        {
                            sprHouseProperty.Sheets[0].Cells[6, (int)(indOS + 1)].Text = "Deemed let out";
                        }
                        else
                        {
                            sprHouseProperty.Sheets[0].Cells[6, (int)(indOS + 1)].Text = "Self-Occupied";
                        }
                    }

                    sprHouseProperty.Sheets[0].Cells[9, (int)(indOS + 1)].Value = Conversion.Val(dtHouseadd.Rows[indOS]["RentReceived"].ToString());
                    dblTemp = Conversion.Val(dtHouseadd.Rows[indOS]["AnnualLatableValue"].ToString());
                    if ((dblTemp > (double)Conversion.Val(sprHouseProperty.Sheets[0].Cells[9, (int)(indOS + 1)].Value)))
                    {
                        dblTemp = Conversions.ToDouble(Operators.MultiplyObject(dblTemp, Interaction.IIf(Conversion.Val(strLetOutValue) == 0d, 1, Conversion.Val(strLetOutValue))));
                        if ((Conversion.Val(sprHouseProperty.Sheets[0].Cells[9, (int)(indOS + 1)].Value) < dblTemp))
                        {
                            sprHouseProperty.Sheets[0].Cells[9, (int)(indOS + 1)].Value = dblTemp;
                        }
                    }

                    sprHouseProperty.Sheets[0].Cells[10, (int)(indOS + 1)].Value = Conversion.Val(dtHouseadd.Rows[indOS]["UnRealizedRent"].ToString());
                    sprHouseProperty.Sheets[0].Cells[11, (int)(indOS + 1)].Value = Math.Round(Conversions.ToDouble(Operators.MultiplyObject(Conversion.Val(dtHouseadd.Rows[indOS]["MunicipalTax"].ToString()), Interaction.IIf(Conversion.Val(strLetOutValue) == 0d, 1, Conversion.Val(strLetOutValue)))));
                    sprHouseProperty.Sheets[0].Cells[16, (int)(indOS + 1)].Value = Conversion.Val(dtHouseadd.Rows[indOS]["TotalDeduction"].ToString());
                    if (blnNewTaxRegime == true & (Operators.CompareString(sprHouseProperty.Sheets[0].Cells[6, (int)(indOS + 1)].Text, "Self-Occupied", false) == 0))
                    {
                        sprHouseProperty.Sheets[0].Cells[16, (int)(indOS + 1)].Value = 0;
                    }

                    sprHouseProperty.Sheets[0].Cells[18, (int)(indOS + 1)].Value = Conversion.Val(dtHouseadd.Rows[indOS]["ArrearsRent"].ToString());
                    HPCalculation((short)(indOS + 1));
                }
                sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
            }
            // ***Co-Owner Details(Full)
            TPITRMod1.strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' and HPNo>0 order by HPNO";
            dtHouseadd.Clear();
            dtHouseadd = Connect.GetTable(TPITRMod1.strsql);
            sprITR2CoOwnerProp.Sheets[0].ClearRange(0, 0, sprITR2CoOwnerProp.Sheets[0].RowCount - 1, sprITR2CoOwnerProp.Sheets[0].ColumnCount - 1, true);
            i = 0;
            var intLastCoOwner = (short)(dtHouseadd.Rows.Count - 1);
            for (j = 0; j <= intLastCoOwner; j++)
            {
                if ((i >= sprITR2CoOwnerProp.Sheets[0].RowCount))
                    sprITR2CoOwnerProp.Sheets[0].RowCount += 1;
                sprITR2CoOwnerProp.Sheets[0].Cells[i, 0].Text = dtHouseadd.Rows[j]["HPNo"].ToString();
                sprITR2CoOwnerProp.Sheets[0].Cells[i, 1].Text = dtHouseadd.Rows[j]["NameOfCowner"].ToString();
                sprITR2CoOwnerProp.Sheets[0].Cells[i, 2].Text = dtHouseadd.Rows[j]["PANOfCowner"].ToString();
                sprITR2CoOwnerProp.Sheets[0].Cells[i, 3].Text = dtHouseadd.Rows[j]["AadharOfCowner"].ToString();
                var strTemp = dtHouseadd.Rows[j]["SharePercent"].ToString();
                strTemp = strTemp.Replace("%", "").Trim();
                sprITR2CoOwnerProp.Sheets[0].Cells[i, 4].Text = Conversions.ToString(Conversion.Val(strTemp));
                i = (short)(i + 1);
            }
            // ***Tenant Details(Full)
            TPITRMod1.strsql = "select * from HPTenantDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' order by HPNO";
            dtHouseadd.Clear();
            dtHouseadd = Connect.GetTable(TPITRMod1.strsql);
            sprTenantDetails.Sheets[0].ClearRange(0, 0, sprTenantDetails.Sheets[0].RowCount - 1, sprTenantDetails.Sheets[0].ColumnCount - 1, true);
            i = 0;
            var intLastTenant = (short)(dtHouseadd.Rows.Count - 1);
            for (j = 0; j <= intLastTenant; j++)
            {
                if ((j >= sprTenantDetails.Sheets[0].RowCount))
                    sprTenantDetails.Sheets[0].RowCount += 1;
                if ((Operators.CompareString(dtHouseadd.Rows[j]["NameOfTenant"].ToString(), "", false) != 0) || (Operators.CompareString(dtHouseadd.Rows[j]["PANOfTenant"].ToString(), "", false) != 0))
                {
                    sprTenantDetails.Sheets[0].Cells[i, 0].Text = dtHouseadd.Rows[j]["HPNo"].ToString();
                    sprTenantDetails.Sheets[0].Cells[i, 1].Text = dtHouseadd.Rows[j]["NameOfTenant"].ToString();
                    sprTenantDetails.Sheets[0].Cells[i, 2].Text = dtHouseadd.Rows[j]["PANOfTenant"].ToString();
                    sprTenantDetails.Sheets[0].Cells[i, 3].Text = dtHouseadd.Rows[j]["AadharOfTenant"].ToString();
                    sprTenantDetails.Sheets[0].Cells[i, 4].Text = dtHouseadd.Rows[j]["TANOfTenant"].ToString();
                    i = (short)(i + 1);
                }
            }
            // ***Interest On Borrowed Capital in HP
            FillHPInterestonBorrowedcapital();
            TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            dtHouseadd.Clear();
            dtHouseadd = Connect.GetTable(TPITRMod1.strsql);
            var intLastDirector = (short)(dtHouseadd.Rows.Count - 1);
            for (i = 0; i <= intLastDirector; i++)
            {
                if ((i >= sprDirector.Sheets[0].RowCount - 1))
                    sprDirector.Sheets[0].RowCount += 1;
                sprDirector.Sheets[0].Cells[i, 0].Text = dtHouseadd.Rows[i]["DirName"].ToString();
                sprDirector.Sheets[0].Cells[i, 1].Text = dtHouseadd.Rows[i]["ComType"].ToString();
                sprDirector.Sheets[0].Cells[i, 2].Text = dtHouseadd.Rows[i]["DirPAN"].ToString();
                sprDirector.Sheets[0].Cells[i, 3].Text = dtHouseadd.Rows[i]["ShareType"].ToString();
                sprDirector.Sheets[0].Cells[i, 4].Text = dtHouseadd.Rows[i]["DirDIN"].ToString();
            }
            if (sprDirector.Sheets[0].NonEmptyRowCount > 0)
            {
                cboDirector.Text = "Yes";
            }
            TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowID";
            dtHouseadd.Clear();
            dtHouseadd = Connect.GetTable(TPITRMod1.strsql);
            var intLastUnlisted = (short)(dtHouseadd.Rows.Count - 1);
            for (i = 0; i <= intLastUnlisted; i++)
            {
                if ((i >= sprUnlisted.Sheets[0].RowCount - 1))
                    sprUnlisted.Sheets[0].RowCount += 1;
                sprUnlisted.Sheets[0].Cells[i, 0].Text = dtHouseadd.Rows[i]["ComName"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 1].Text = dtHouseadd.Rows[i]["ComType"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 2].Text = dtHouseadd.Rows[i]["ComPAN"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 3].Value = dtHouseadd.Rows[i]["OP_Shares"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 4].Value = dtHouseadd.Rows[i]["OP_CostAqu"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 5].Value = dtHouseadd.Rows[i]["Acq_Shares"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 6].Value = dtHouseadd.Rows[i]["Acq_Date"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 7].Value = dtHouseadd.Rows[i]["Acq_FVPS"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 8].Value = dtHouseadd.Rows[i]["Acq_IssuePriceShare"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 9].Value = dtHouseadd.Rows[i]["Acq_PurchasePrice"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 10].Value = dtHouseadd.Rows[i]["ST_Shares"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 11].Value = dtHouseadd.Rows[i]["ST_SalesPrice"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 12].Value = dtHouseadd.Rows[i]["CB_Shares"].ToString();
                sprUnlisted.Sheets[0].Cells[i, 13].Value = dtHouseadd.Rows[i]["CB_Acquisition"].ToString();
            }
            if (sprUnlisted.Sheets[0].NonEmptyRowCount > 0)
            {
                cboUnlisted.Text = "Yes";
            }
            if ((Operators.CompareString(cboUnlisted.Text, "", false) == 0) & (Operators.CompareString(cboDirector.Text, "", false) == 0))
            {
                cboUnlisted.Text = "No";
                cboDirector.Text = "No";
            }
            // ***Fill Income Details(Full)

            dblOth111A = 0.0d;
            dblDTAAInc = 0.0d;
            dblDTAATax = 0.0d;
            TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,MinorNo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            j = 0;
            k = 0;
            var intLastOS = (short)(dtBank.Rows.Count - 1);
            indOS = 0;
            for (; indOS <= intLastOS; indOS++)
            {
                string oth = Strings.UCase(dtBank.Rows[indOS]["strOthIncomeSource"].ToString());
                if ((Operators.CompareString(dtBank.Rows[indOS]["MinorNo"].ToString(), "0", false) == 0))
                {

                    string sqlFieldValue = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                    if ((j >= sprOSOther.Sheets[0].RowCount))
                        sprOSOther.Sheets[0].RowCount += 1;
                    switch (oth ?? "")
                    {
                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(11)":
                            {
                                txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(11)":
                            {
                                txtIntrstSec10XISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER FIRST PROVISO TO SECTION 10(12)":
                            {
                                txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "INTEREST ACCRUED ON CONTRIBUTIONS TO PROVIDENT FUND TO THE EXTENT TAXABLE AS PER SECOND PROVISO TO SECTION 10(12)":
                            {
                                txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]":
                        case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]":
                            {
                                dblOth112C = dblOth112C + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                break;
                            }

                        case "OTHER DIVIDEND":
                        case "DIVIDEND":
                        case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
                            {
                                dblOth115BBDA = dblOth115BBDA + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "DIVIDEND INCOME U/S 2(22)(E)":
                            {
                                txtDividend22e.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "DIVIDEND INCOME U/S 2(22)(F)":
                            {
                                txtDividend22f.Text = Conversions.ToString(Conversion.Val(txtDividend22f.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INCOME CHARGEABLE TO SPECIAL RATES IN INDIA AS PER DTAA":
                            {
                                TPITRMod1.strsql = "select * from OS_SPI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                                var dtTempScg = Connect.GetTable(TPITRMod1.strsql);
                                var intLastSPI = (short)(dtTempScg.Rows.Count - 1);
                                for (i = 0; i <= intLastSPI; i++)
                                {
                                    if ((i >= sprOS2.Sheets[0].RowCount - 1))
                                        sprOS2.Sheets[0].RowCount += 1;
                                    sprOS2.Sheets[0].Cells[i, 0].Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                    dblDTAAInc = dblDTAAInc + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString());
                                    dblDTAATax = dblDTAATax + Conversion.Val(dtTempScg.Rows[i]["TotTax"].ToString());
                                    sprOS2.Sheets[0].Cells[i, 2].Text = dtTempScg.Rows[i]["OS_CountryName"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 3].Text = dtTempScg.Rows[i]["OS_CountryCode"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 4].Text = dtTempScg.Rows[i]["OS_Article"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 5].Text = dtTempScg.Rows[i]["RateperTreaty"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 6].Text = dtTempScg.Rows[i]["TRCobtained"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 7].Text = dtTempScg.Rows[i]["SecITAct"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 8].Text = dtTempScg.Rows[i]["RateITAct"].ToString();
                                    sprOS2.Sheets[0].Cells[i, 9].Text = dtTempScg.Rows[i]["AppRate"].ToString();
                                    var strTemp = dtTempScg.Rows[i]["IncType"].ToString();
                                    switch (strTemp ?? "")
                                    {
                                        case "Dividend":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "1ai";
                                                dblOth115BBDA = dblOth115BBDA + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString());
                                                sprOSAccruDtls.Sheets[0].Cells[8, 5].Value = Operators.AddObject(sprOSAccruDtls.Sheets[0].Cells[8, 5].Value, Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Interest":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "1b";
                                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Rent Income":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "1c";
                                                txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Income of the nature referred to in section 56(2)(x)":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "1d";
                                                break;
                                            }

                                        case "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "2ai";
                                                txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                                break;
                                            }

                                        case "Any other income chargeable at special rate":
                                            {
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "2d";
                                                break;
                                            }

                                        case "Pass through income":
                                            {
                                                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(dtTempScg.Rows[i]["OSIncome"].ToString()));
                                                sprOS2.Sheets[0].Cells[i, 1].Text = "2e";
                                                break;
                                            }
                                    }

                                    sprCurrYearSetoff.Sheets[0].Cells[14, 1].Value = Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                    spros2_Change(null, null);
                                }

                                break;
                            }

                        case "PPF INTEREST":
                            {
                                break;
                            }

                        case "INCOME FROM OWNING RACE HORSES":
                            {
                                txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString()));
                                break;
                            }

                        case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
                            {
                                if ((Operators.CompareString(sqlFieldValue, "From Owning or Maintaining Race Horses", false) == 0))
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed59.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                }

                                break;
                            }

                        case "DEDUCTION NOT ALLOWABLE U/S 58":
                            {
                                if ((Operators.CompareString(sqlFieldValue, "From Owning or Maintaining Race Horses", false) == 0))
                                {
                                    txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                }
                                else
                                {
                                    txtOSDed58.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                }

                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INCOME FROM PATENT U/S 115BBF":
                            {
                                dblOth115BBF = dblOth115BBF + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "FAMILY PENSION":
                            {
                                txtFamilyPension.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                txtDeductionUs57iia.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()) - Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                break;
                            }

                        case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
                        case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
                            {
                                if ((Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()) > 0d))
                                {
                                    TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
                                    var dtTempScg = Connect.GetTable(TPITRMod1.strsql);
                                    var intLastImmovable = (short)(dtTempScg.Rows.Count - 1);
                                    for (i = 0; i <= intLastImmovable; i++)
                                    {
                                        var strTemp = dtTempScg.Rows[i]["AssetType"].ToString();
                                        switch (strTemp ?? "")
                                        {
                                            case "Money":
                                                {
                                                    txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "ImmovableWithoutConsideration":
                                                {
                                                    txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthWithoutConsideration":
                                                {
                                                    txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["Difference"].ToString()));
                                                    break;
                                                }

                                            case "OthInadequateConsideration":
                                                {
                                                    txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["Difference"].ToString()));
                                                    break;
                                                }

                                            default:
                                                {
                                                    txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(dtTempScg.Rows[i]["Difference"].ToString()));
                                                    break;
                                                }
                                        }
                                    }

                                    dtTempScg.Dispose();
                                }

                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INVESTMENT INCOME U/S 115E(A)":
                            {
                                dblOth11AC = dblOth11AC + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "BANK SAVING A/C INTEREST":
                            {
                                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "POST OFFICE INTEREST":
                            {
                                if ((Operators.CompareString(dtBank.Rows[indOS]["OthIncOthInfo"].ToString(), "True", false) != 0))
                                {
                                    txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                    dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                }
                                else
                                {
                                    txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                    dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                }

                                if ((Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()) != (double)Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString())))
                                {
                                    sprOtherExemptDetails.Sheets[0].RowCount += 1;
                                    var intExemptRow = (short)(sprOtherExemptDetails.Sheets[0].NonEmptyRowCount - 1);
                                    if (intExemptRow < 0)
                                    {
                                        intExemptRow = 0;
                                    }
                                    else
                                    {
                                        intExemptRow = (short)(intExemptRow + 1);
                                    }
                                    sprOtherExemptDetails.Sheets[0].Cells[intExemptRow, 0].Value = "OTH";
                                    sprOtherExemptDetails.Sheets[0].Cells[intExemptRow, 2].Text = "Post Office Interest";
                                    sprOtherExemptDetails.Sheets[0].Cells[intExemptRow, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()) - Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                }

                                break;
                            }

                        case "INTEREST ON GOLD MONETISATION SCHEME U/S [10(15)(VI)]":
                            {
                                break;
                            }

                        case "INTEREST FROM COOPERATIVE SOCIETY":
                        case "INTEREST ON FIXED DEPOSITES":
                        case "INTEREST ON FIXED(TERM) DEPOSITES":
                        case "BANK FDR INTEREST":
                            {
                                txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INTEREST ON IT REFUND":
                            {
                                txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
                            {
                                dblOth115BBG = dblOth115BBG + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "INTEREST ON COMPENSATION OR ENHANCED COMPENSATION U/S 56(2)(VIII)":
                            {
                                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                break;
                            }

                        case "DEEMED INCOME U/S 115BBE":
                            {
                                switch (sqlFieldValue ?? "")
                                {

                                    case "Cash credits u/s 68":
                                        {
                                            txtOS68.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained investments u/s 69":
                                        {
                                            txtOS69.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained money etc. u/s 69A":
                                        {
                                            txtOS69A.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Undisclosed investments etc. u/s 69B":
                                        {
                                            txtOS69B.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Unexplained expenditurte etc. u/s 69C":
                                        {
                                            txtOS69C.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }

                                    case "Amount borrowed or repaid on hundi u/s 69D":
                                        {
                                            txtOS69D.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()));
                                            break;
                                        }
                                }
                                dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                break;
                            }

                        case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
                            {
                                if (Strings.UCase(sqlFieldValue).Contains("EXEMPT"))
                                    break;
                                txtOSPassInc.Text = Conversions.ToString(Conversion.Val(txtOSPassInc.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "RETIREMENT BENEFIT IN A NOTIFIED COUNTRY U/S 89A":
                            {
                                TPITRMod1.strsql = "select * from Retirementbenefit89A  where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                                var dt89A = Connect.GetTable(TPITRMod1.strsql);
                                var intLast89A = (short)(dt89A.Rows.Count - 1);
                                for (i = 0; i <= intLast89A; i++)
                                {
                                    if ((i >= sprOS89A.Sheets[0].RowCount - 1))
                                        sprOS89A.Sheets[0].RowCount += 1;
                                    sprOS89A.Sheets[0].Cells[i, 0].Text = dt89A.Rows[i]["IncDesc"].ToString();
                                    sprOS89A.Sheets[0].Cells[i, 1].Text = dt89A.Rows[i]["IncAmount"].ToString();
                                }

                                sprOS89A_Change(null, null);
                                sprOSAccruDtls.Sheets[0].Cells[9, 5].Value = Conversion.Val(txtOSNotified89A.Text);
                                dt89A.Dispose();
                                break;
                            }

                        case "RETIREMENT BENEFIT IN A OTHER THAN NOTIFIED COUNTRY U/S 89A":
                            {
                                txtOSOthNotified89A.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "INCOME TAXABLE DURING THE PREVIOUS YEAR ON WHICH RELIEF U/S 89A WAS CLAIMED IN ANY EARLIER PREVIOUS YEAR":
                            {
                                txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
                            {
                                dblOth111A = dblOth111A + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                var strTemp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                switch (strTemp ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[3, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[3, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[3, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[3, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[3, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }
                                }

                                break;
                            }

                        case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
                            {
                                dblDividendIncome115A1AA = dblDividendIncome115A1AA + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                var strTemp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                switch (strTemp ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[4, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[4, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[4, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[4, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }
                                }

                                break;
                            }

                        case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
                            {
                                dblDividendIncome115AD1I = dblDividendIncome115AD1I + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                var strTemp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                switch (strTemp ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[7, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[7, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[7, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[7, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }
                                }

                                break;
                            }

                        case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
                            {
                                dblDividendIncome115AC1B = dblDividendIncome115AC1B + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                var strTemp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                switch (strTemp ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[5, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[5, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[5, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[5, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }
                                }

                                break;
                            }

                        case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                            {
                                dblDividendIncome115ACA1A = dblDividendIncome115ACA1A + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                var strTemp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                switch (strTemp ?? "")
                                {
                                    case "Up to 15/6":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[6, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/6 to 15/9":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[6, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/9 to 15/12":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[6, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/12 to 15/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[6, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }

                                    case "From 16/3 to 31/3":
                                        {
                                            sprOSAccruDtls.Sheets[0].Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            break;
                                        }
                                }

                                break;
                            }

                        case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
                            {
                                txtSec562XII.Text = Conversions.ToString(Conversion.Val(txtSec562XII.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        case "ANY SUM RECEIVED,INCLUDING THE AMOUNT ALLOCATED BY WAY OF BONUS,AT ANY TIME DURING A PREVIOUS YEAR,UNDER A LIFE INSURANCE POLICY REFERRED TO IN SECTION 56(2)(XIII)":
                            {
                                txtSec562XIII.Text = Conversions.ToString(Conversion.Val(txtSec562XIII.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                break;
                            }

                        default:
                            {
                                if (!oth.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") && !oth.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT"))
                                {
                                    if (!Strings.UCase(sqlFieldValue).Contains("EXEMPT"))
                                    {
                                        if (oth.Contains("INTEREST"))
                                        {
                                            txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                        }
                                        else if (oth.Contains("RENT"))
                                        {
                                            txtRentalIncome.Text = Conversions.ToString(Conversion.Val(txtRentalIncome.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"]));
                                            dblOthPeriod = Conversions.ToDouble(Operators.AddObject(dblOthPeriod, dtBank.Rows[indOS]["OthIncExpenses"]));
                                        }
                                        else if ((Operators.CompareString(oth, "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ", false) == 0))
                                        {
                                            txtWinningonlinegame.Text = Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                            var onlinegame = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                            switch (onlinegame ?? "")
                                            {
                                                case "Up to 15/6":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[1, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/6 to 15/9":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[1, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/9 to 15/12":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[1, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/12 to 15/3":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[1, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/3 to 31/3":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[1, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }
                                            }

                                        }
                                        else if (oth.Contains("WINNINGS"))
                                        {
                                            txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(dtBank.Rows[indOS]["OthIncome"]));
                                            var temp = dtBank.Rows[indOS]["OthIncOthInfo"].ToString();
                                            switch (temp ?? "")
                                            {
                                                case "Up to 15/6":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[0, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/6 to 15/9":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[0, 2].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/9 to 15/12":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[0, 3].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/12 to 15/3":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[0, 4].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }

                                                case "From 16/3 to 31/3":
                                                    {
                                                        sprOSAccruDtls.Sheets[0].Cells[0, 5].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString()));
                                                        break;
                                                    }
                                            }
                                        }
                                        else if ((Conversion.Val(dtBank.Rows[indOS]["OthIncTaxable"].ToString()) != 0d) & !Strings.UCase(sqlFieldValue).Contains("EXEMPT"))
                                        {
                                            if ((Strings.Len(oth) > 50))
                                            {
                                                sprOSOther.Sheets[0].Cells[j, 0].Text = oth.Substring(0, 49);
                                            }
                                            else
                                            {
                                                sprOSOther.Sheets[0].Cells[j, 0].Text = oth;
                                            }
                                            sprOSOther.Sheets[0].Cells[j, 1].Value = Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                                            j = (short)(j + 1);
                                            dblOthPeriod = dblOthPeriod + Conversion.Val(dtBank.Rows[indOS]["OthIncExpenses"].ToString());
                                        }
                                    }
                                }

                                break;
                            }
                    }
                }
                else if (Operators.CompareString(dtBank.Rows[indOS]["MinorNo"].ToString(), "1", false) == 0 && (Operators.CompareString(oth, "OTHER DIVIDEND", false) == 0 | Operators.CompareString(oth, "DIVIDEND", false) == 0 | Operators.CompareString(oth, "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA", false) == 0))
                {
                    dblOthDivMinor = dblOthDivMinor + Conversion.Val(dtBank.Rows[indOS]["OthIncome"].ToString());
                }
            }

            if (dblOth111A != 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5A1ai";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth111A;
                k = (short)(k + 1);
            }
            if (dblDividendIncome115A1AA > 0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5A1aA";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblDividendIncome115A1AA;
                k = (short)(k + 1);
            }
            if (dblDividendIncome115AC1B > 0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5AC1abD";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblDividendIncome115AC1B;
                k = (short)(k + 1);
            }
            if (dblDividendIncome115ACA1A > 0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5ACA1a";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblDividendIncome115ACA1A;
                k = (short)(k + 1);
            }
            if (dblDividendIncome115AD1I > 0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5AD1iDiv";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblDividendIncome115AD1I;
                k = (short)(k + 1);
            }

            TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            var intLastExpenses = (short)(dtBank.Rows.Count - 1);
            for (indOS = 0; indOS <= intLastExpenses; indOS++)
            {
                var objExpenseDesc = dtBank.Rows[indOS]["ExpenseDescription"];
                if (Operators.ConditionalCompareObjectEqual(objExpenseDesc, "Depreciation", false))
                {
                    txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(dtBank.Rows[indOS]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(objExpenseDesc, "Income claimed for relief from taxation u/s 89A", false))
                {
                    txtIncreliefus89AOS.Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["Amount"].ToString()));
                }
                else if (Operators.ConditionalCompareObjectEqual(objExpenseDesc, "Dividend u/s 57(i)", false))
                {
                    txtUsrIntExp57.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(dtBank.Rows[indOS]["Amount"])));
                }
                else
                {
                    dblOthPeriod = dblOthPeriod + Conversion.Val(RuntimeHelpers.GetObjectValue(dtBank.Rows[indOS]["Amount"]));
                }
            }

            TPITRMod1.strsql = "Select * From OthPersonIncome Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            i = (short)sprOtherExemptDetails.Sheets[0].NonEmptyRowCount;
            dblTemp = 0.0d;
            j = 0;
            var intLastMinor = (short)(dtBank.Rows.Count - 1);
            for (indOS = 0; indOS <= intLastMinor; indOS++)
            {
                if ((i >= sprOtherExemptDetails.Sheets[0].RowCount))
                    sprOtherExemptDetails.Sheets[0].RowCount += 1;
                if ((j >= sprMinorIncome.Sheets[0].RowCount))
                    sprMinorIncome.Sheets[0].RowCount += 1;
                sprMinorIncome.Sheets[0].Cells[j, 0].Text = dtBank.Rows[indOS]["MinorName"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 1].Text = dtBank.Rows[indOS]["MinorPAN"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 2].Text = TPITRMod1.TrimSpaces(dtBank.Rows[indOS]["MinorAadhar"].ToString());
                sprMinorIncome.Sheets[0].Cells[j, 3].Text = dtBank.Rows[indOS]["Relation"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 4].Value = Conversion.Val(dtBank.Rows[indOS]["Income"].ToString());
                sprMinorIncome.Sheets[0].Cells[j, 5].Value = "OS";
                if ((!blnNewTaxRegime))
                {
                    if ((Conversion.Val(sprMinorIncome.Sheets[0].Cells[j, 4].Value) > 1500d))
                    {
                        sprMinorIncome.Sheets[0].Cells[j, 4].Value = Conversion.Val(sprMinorIncome.Sheets[0].Cells[j, 4].Value) - 1500d;
                        dblTemp = dblTemp + Conversion.Val(dtBank.Rows[indOS]["BankSavingInt80TTA"].ToString());
                        sprOtherExemptDetails.Sheets[0].Cells[i, 0].Value = "OTH";
                        sprOtherExemptDetails.Sheets[0].Cells[i, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails.Sheets[0].Cells[i, 1].Text = Conversions.ToString(1500);
                        i = (short)(i + 1);
                    }
                    else
                    {
                        sprMinorIncome.Sheets[0].Cells[j, 4].Value = 0;
                        sprOtherExemptDetails.Sheets[0].Cells[i, 0].Value = "OTH";
                        sprOtherExemptDetails.Sheets[0].Cells[i, 2].Text = "Minor Income Exempt u/s 10(32)";
                        sprOtherExemptDetails.Sheets[0].Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBank.Rows[indOS]["Income"].ToString()));
                        i = (short)(i + 1);
                    }
                }
                j = (short)(j + 1);
            }
            // ***With_Spouse_ClubbedInc  Details ***
            TPITRMod1.strsql = "select * from SpouseDtls where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
            dtBank = new DataTable();
            dtBank = Connect.GetTable(TPITRMod1.strsql);
            var intLastSpouse = (short)(dtBank.Rows.Count - 1);
            for (indOS = 0; indOS <= intLastSpouse; indOS++)
            {
                if ((j >= sprMinorIncome.Sheets[0].RowCount))
                    sprMinorIncome.Sheets[0].RowCount += 1;
                sprMinorIncome.Sheets[0].Cells[j, 0].Text = dtBank.Rows[indOS]["SpouseName"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 1].Text = dtBank.Rows[indOS]["SpousePAN"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 2].Text = TPITRMod1.TrimSpaces(dtBank.Rows[indOS]["SpouseAadhar"].ToString());
                sprMinorIncome.Sheets[0].Cells[j, 3].Text = dtBank.Rows[indOS]["SpouseRelation"].ToString();
                sprMinorIncome.Sheets[0].Cells[j, 4].Value = Conversion.Val(dtBank.Rows[indOS]["SpouseAmt"].ToString());
                sprMinorIncome.Sheets[0].Cells[j, 5].Value = "OS";
                j = (short)(j + 1);
            }

            if ((dtTaxDetails.Rows.Count > 0))
            {
                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + dblTemp);
                if ((Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblTemp - dblOthDivMinor) != 0)
                {
                    j = (short)sprOSOther.Sheets[0].NonEmptyRowCount;
                    if ((j >= sprOSOther.Sheets[0].RowCount))
                        sprOSOther.Sheets[0].RowCount += 1;
                    sprOSOther.Sheets[0].Cells[j, 0].Text = "Minor Income";
                    if ((Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblTemp - dblOthDivMinor) > 0)
                    {
                        sprOSOther.Sheets[0].Cells[j, 1].Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblTemp - dblOthDivMinor);
                    }
                    else if (((Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblTemp - dblOthDivMinor) < 0) & dblOthDivMinor > 0)
                    {
                        dblOthDivMinor = dblOthDivMinor + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()) - dblTemp - dblOthDivMinor;
                    }
                    else
                    {
                        sprOSOther.Sheets[0].Cells[j, 1].Text = Conversions.ToString(0);
                    }
                }
            }

            txtDividendOthThan22e.Text = Conversions.ToString(dblOth115BBDA + dblOthDivMinor);
            // ***
            if (dblOth112C != 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5A1bA";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth112C;
                k = (short)(k + 1);
            }
            if (dblOth11AC > 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5Ea";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth11AC;
                k = (short)(k + 1);
            }
            if (dblOth115BBG > 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5BBG";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth115BBG;
                k = (short)(k + 1);
            }
            if (dblOth115BBF > 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "5BBF";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth115BBF;
                k = (short)(k + 1);
            }
            if (dblOth115A > 0.0d)
            {
                if ((k >= sprOSSI.Sheets[0].RowCount - 1))
                    sprOSSI.Sheets[0].RowCount += 1;
                sprOSSI.Sheets[0].Cells[k, 0].Value = "";
                sprOSSI.Sheets[0].Cells[k, 1].Value = dblOth115A;
                k = (short)(k + 1);
            }
            txtExpensesSec57.Text = Conversions.ToString(dblOthPeriod);
            sprOSOther_Change(null, null);
            sprOSSI_Change(null, null);
            if ((Conversion.Val(txtDividendOthThan22e.Text) > 0d))
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' And DivDesc='DIV10(34)' order by RowNo";
                dtBank = new DataTable();
                dtBank = Connect.GetTable(TPITRMod1.strsql);
                var intLastDividend = (short)(dtBank.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastDividend; indOS++)
                {
                    if (Information.IsDate(dtBank.Rows[indOS]["DividentDate"].ToString()))
                    {
                        dtOthPeriodIO = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtBank.Rows[indOS]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    var temp = dtOthPeriodIO;
                    if (DateTime.Compare(temp, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[2, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[2, 1].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[2, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[2, 2].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[2, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[2, 3].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1).ToString())) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[2, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[2, 4].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1).ToString())) <= 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[2, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[2, 5].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                }
                dblOth115BBDA = dblOth115BBDA + dblOthDivMinor;
                i = 5;
                do
                {
                    if ((Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, i].Value) > 0d) && (dblOth115BBDA > 0d))
                    {
                        if (dblOth115BBDA > Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, i].Value))
                        {
                            dblOth115BBDA = dblOth115BBDA - Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, i].Value);
                        }
                        else
                        {
                            sprOSAccruDtls.Sheets[0].Cells[1, i].Value = dblOth115BBDA;
                            dblOth115BBDA = 0;
                        }
                    }
                    else
                    {
                        sprOSAccruDtls.Sheets[0].Cells[1, i].Value = 0;
                    }

                    i = (short)(i - 1);
                }
                while (!(i < 1));
            }
            if ((Conversion.Val(txtDividend22f.Text) > 0d))
            {
                TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'And DivDesc='DIVUS2(22)F' order by RowNo";
                dtBank = new DataTable();
                dtBank = Connect.GetTable(TPITRMod1.strsql);
                var intLastDividend22f = (short)(dtBank.Rows.Count - 1);
                for (indOS = 0; indOS <= intLastDividend22f; indOS++)
                {
                    if (Information.IsDate(dtBank.Rows[indOS]["DividentDate"].ToString()))
                    {
                        dtOthPeriodIIO = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(dtBank.Rows[indOS]["DividentDate"].ToString()), "dd/MM/yyyy"));
                    }
                    var temp = dtOthPeriodIIO;
                    if (DateTime.Compare(temp, Conversions.ToDate("16/06/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[10, 1].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[10, 1].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/09/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[10, 2].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[10, 2].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/12/" + TPITRMod1.strFY.Substring(0, 4))) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[10, 3].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[10, 3].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("16/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1).ToString())) < 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[10, 4].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[10, 4].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                    else if (DateTime.Compare(temp, Conversions.ToDate("31/03/" + (Conversion.Val(TPITRMod1.strFY.Substring(0, 4)) + 1).ToString())) <= 0)
                    {
                        sprOSAccruDtls.Sheets[0].Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[10, 5].Value) + Conversion.Val(dtBank.Rows[indOS]["DividentInc"].ToString()));
                    }
                }
            }
            dtBank.Dispose();
            HRACalculation();
            FillScheduleCG();
            CalculateTotalCG();
            sprCGSetOffLOsses_Change(null, null);
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses.Sheets[0].Cells[10, 12].Value));
            FillDeductionDetails();
            FillExemptIncome();
            FillScheduleCYLA_BFLA_CFL();
            FillScheduleSI();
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
            TPITRMod1.strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            var temp2 = Connect.Getsqlvalue(TPITRMod1.strsql, null);
            cboYNOutsideIndia.Text = temp2.ToString();
        }
    }
}

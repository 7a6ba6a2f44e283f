/*
 * Prepares the ITR-4 form on load and fills it from one of three sources. In import mode it reads
 * the first json file in ImportXML. Otherwise it reads a saved return file, from the shared folder
 * or, when blnSaveinDB is set, from the database copy; failing both, it fills from the computation
 * tables. frmITR4S_Load first reads TaxDetails, AssesseeInfo, ITOptions and the regime flag into
 * form fields and TPITRMod1.dtOption, because FillfromDataBase reads them afterwards. ImportJSon
 * maps the deserialized ITR4_25MainJson graph onto the same text boxes that FillfromDataBase
 * fills. Whichever source is used, the same fields carry the figures.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR4_25 : Form
    {
        /// <summary>
        /// The load steps run in a fixed order: lookup lists, the database tables, the shared path,
        /// then one fill source. The cboReturnType handler is attached last. Any exception is
        /// logged and the form stays open with whatever was filled so far.
        /// </summary>
        private void frmITR4S_Load(object sender, EventArgs e)
        {
            try
            {
                WindowState = FormWindowState.Maximized;
                TPITRMod1.AddExemptIteminList();
                cboState.Items.AddRange(TPITRMod1.arrStateList);

                // The assessee number and strAY are joined into the SQL text, and each query
                // result replaces the previous one in TPITRMod1.strsql.
                TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString();
                dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from ITOptions";
                TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                // The flag is true only when TaxRegimeApp equals "NewRegime" exactly, in a binary
                // comparison. A missing row gives an empty string and so the old regime.
                blnNewTaxRegime = Operators.CompareString(Convert.ToString(Connect.Getsqlvalue(TPITRMod1.strsql)), "NewRegime", false) == 0;
                // streReturnFile is built from DBPath on the next lines, so the shared folder path
                // is loaded first.
                TPITRMod1.GetSharedFolderPath();

                // The same name that PicSave_Click and cboReturnType_SelectedIndexChanged use.
                streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY;

                // Import mode reads the first json file in ImportXML, saves it to the computation and
                // ends the application.
                if (TPITRMod1.blnImportITR)
                {
                    // First() throws when the folder holds no json file, and the catch below then
                    // logs it. ProjectData.EndApp ends the application, so the rest of the load
                    // never runs in this mode.
                    var file = new DirectoryInfo(Application.StartupPath + "\\ImportXML").GetFiles("*.json").First();
                    blnLoadFormITR = true;
                    ImportJSon(file.FullName);
                    btnSaveToComputation_Click(null, null);
                    ProjectData.EndApp();
                }
                // This is set before the SelectedIndexChanged handler is attached further down, so
                // setting it does not run that handler.
                cboReturnType.Text = "Original";
                if (TPITRMod1.blnSaveinDB)
                {
                    var objClsSaveDB = new clsSaveXMLtoDB();
                    objClsSaveDB.OpenDBfiles("ITR4", ".Json");
                    // The database copy's path replaces streReturnFile only when OpenDBfiles
                    // reports a file. Otherwise the shared-folder name stays.
                    if (objClsSaveDB.isfileAvailable)
                        streReturnFile = objClsSaveDB.sFilePath;
                }
                // A saved return takes precedence over the computation.
                if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", false) != 0)
                {
                    // blnLoadFormITR is true only while ImportJSon reads the saved file, and is
                    // reset straight after.
                    blnLoadFormITR = true;
                    ImportJSon(streReturnFile);
                    blnLoadFormITR = false;
                    lblFillFrom.Text = "Filled from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Filled from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                    FillfromDataBase();
                }
                cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
                // The json path never sets strefilingPwd, so after loading a saved return the
                // password is taken from the first AssesseeInfo row. FillfromDataBase already sets
                // it on the other path.
                if (strefilingPwd == null && dtAssesseeInfo.Rows.Count > 0)
                    strefilingPwd = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
                // "  /  /" is the text of the date mask when it is empty. In that case today's
                // date fills it as dd/MM/yyyy.
                if (mskFormDate.Text == "  /  /")
                    mskFormDate.Text = DateTime.Now.ToString("dd/MM/yyyy");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR4 - Form_Load";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Loads the computation of intAssesseeNo for strAY: general information, salary (the Form 16
        /// rows summed), the presumptive business income (44AD and 44ADA) and the tax on total income.
        /// </summary>
        private void FillfromDataBase()
        {
            // The combo follows blnNewTaxRegime, which frmITR4S_Load reads from NewTaxRegimeInc.
            cboNewTaxRegime.Text = blnNewTaxRegime ? "Yes" : "No";
            if (dtAssesseeInfo.Rows.Count > 0)
            {
                DataRow ai = dtAssesseeInfo.Rows[0];
                txtFirstName.Text = ai["FirstName"].ToString();
                txtMiddleName.Text = ai["MiddleName"].ToString();
                txtLastName.Text = ai["LastName"].ToString();
                // When RepFlag is "True", the full name, father's name and verification PAN come
                // from the Rep columns. txtPAN always gets the assessee's own PAN.
                bool rep = ai["RepFlag"].ToString() == "True";
                txtFullName.Text = ai[rep ? "RepName" : "AssesseeName"].ToString();
                txtFatherName.Text = ai[rep ? "RepFatherName" : "FatherName"].ToString();
                txtVerificationPAN.Text = ai[rep ? "RepPAN" : "PAN"].ToString();
                // An empty AuthCap defaults to "S-Self".
                cboCapacity.Text = ai["AuthCap"].ToString() == "" ? "S-Self" : ai["AuthCap"].ToString();
                mskDOB.Text = ai["DOB"].ToString();
                txtPAN.Text = ai["PAN"].ToString();
                txtAadharNo.Text = ai["AadharNo"].ToString();
                // The prefix picks which address column set is read. An empty or "False"
                // ResAddressFlag gives "PA", so the town comes from PATown. Any other value gives
                // "RA" and RATown. txtFormPlace reuses the same town.
                string pre = ai["ResAddressFlag"].ToString() == "" || ai["ResAddressFlag"].ToString() == "False" ? "PA" : "RA";
                txtAddress1.Text = ai[pre + "Flat"].ToString();
                txtAddress2.Text = ai[pre + "Premises"].ToString();
                txtAddress3.Text = ai[pre + "Road"].ToString();
                txtAddress4.Text = ai[pre + "Area"].ToString();
                txtCity.Text = ai[pre + "Town"].ToString();
                txtPIN.Text = ai[pre + "Pin"].ToString();
                cboState.Text = ai[pre + "State"].ToString();
                // A blank CountryName after trimming gives "India".
                cboCountry.Text = Strings.Trim(ai["CountryName"].ToString()) != "" ? ai["CountryName"].ToString() : "India";
                txtFormPlace.Text = ai[pre + "Town"].ToString();
                // Only the exact value "PSU" selects the PSU entry. Every other value, including
                // empty, selects "Not Applicable : NA".
                cboEmployerCategory.Text = ai["EmpCat"].ToString() == "PSU" ? "Public Sector Unit : PSU" : "Not Applicable : NA";
                txtMobileNo1.Text = ai["PAMobileNo"].ToString();
                txtEmail.Text = Strings.Trim(ai["eFileMail"].ToString());
                strefilingPwd = ai["eFilePwd"].ToString();
            }

            // Every Form 16 row adds to the box's current text, so the result is a sum only when
            // the boxes start empty. For example, salary rows of 300000 and 200000 give 500000.
            TPITRMod1.strsql = "Select * from SalaryForm16 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            foreach (DataRow r in Connect.GetTable(TPITRMod1.strsql).Rows)
            {
                txtSal.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(r["SalaryProvision"].ToString()));
                txtSalPer.Text = Conversions.ToString(Conversion.Val(txtSalPer.Text) + Conversion.Val(r["ValuePerk"].ToString()));
                txtSalLieu.Text = Conversions.ToString(Conversion.Val(txtSalLieu.Text) + Conversion.Val(r["ProfitLieo"].ToString()));
                // The running sum is capped at 50000. Rows of 30000 and 30000 give 30000 after the
                // first and min(50000, 60000) = 50000 after the second.
                txtSal16iaDed.Text = Conversions.ToString(Math.Min(50000, Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(r["Relief89"].ToString())));
                txtSal16iiiDed.Text = Conversions.ToString(Conversion.Val(txtSal16iiiDed.Text) + Conversion.Val(r["ProfTax"].ToString()));
            }

            // The rows that btnSaveToComputation writes (clsSaveData): one per presumptive section.
            TPITRMod1.strsql = "Select AuditSection, NetProfitLoss from BusinessProfessionDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            foreach (DataRow r in Connect.GetTable(TPITRMod1.strsql).Rows)
            {
                // Rows of other sections are skipped. Two 44AD rows of 40000 and 60000 sum to
                // 100000 in txtTotal44AD.
                if (r["AuditSection"].ToString() == "44AD")
                    txtTotal44AD.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(r["NetProfitLoss"].ToString()));
                else if (r["AuditSection"].ToString() == "44ADA")
                    txt44ADA.Text = Conversions.ToString(Conversion.Val(txt44ADA.Text) + Conversion.Val(r["NetProfitLoss"].ToString()));
            }

            // Only the first TaxDetails row is used, and with no row the box is left as it was.
            if (dtTaxDetails.Rows.Count > 0)
                txtTaxPayableIncome.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["TaxOnTotalIncome"].ToString()));

            // The intermediary city comes from the ERICity option when ITOptions has that key.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0)
                txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")[0]["KeyValue"].ToString();
        }

        /// <summary>
        /// Fills the form from a return that GenerateJson wrote: personal details, filing status,
        /// salary, presumptive business income and the tax on total income.
        /// </summary>
        private void ImportJSon(string Jsonpath)
        {
            // The whole file is read and deserialized by property name. Json members with no
            // matching property are ignored.
            ITR4_25MainJson ITR4 = JsonConvert.DeserializeObject<ITR4_25MainJson>(File.ReadAllText(Jsonpath));
            // A file without the ITR.ITR4 path stops here with a message, before any field is
            // changed.
            if (ITR4 == null || ITR4.ITR == null || ITR4.ITR.ITR4 == null)
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-4 Json file.");
                return;
            }
            var itr = ITR4.ITR.ITR4;
            var pi = itr.PersonalInfo;
            txtFirstName.Text = pi.AssesseeName.FirstName;
            txtMiddleName.Text = pi.AssesseeName.MiddleName;
            txtLastName.Text = pi.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = pi.PAN;
            txtAddress1.Text = pi.Address.ResidenceNo;
            txtAddress2.Text = pi.Address.ResidenceName;
            txtAddress3.Text = pi.Address.RoadOrStreet;
            txtAddress4.Text = pi.Address.LocalityOrArea;
            txtCity.Text = pi.Address.CityOrTownOrDistrict;
            // Numeric json values such as PinCode and MobileNo are turned into text for the boxes.
            txtPIN.Text = Conversions.ToString(pi.Address.PinCode);
            // State and country codes are turned back into list names through TPITRMod1, so
            // cboState matches the entries added in frmITR4S_Load.
            cboState.Text = TPITRMod1.DecodeState(pi.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(pi.Address.CountryCode);
            txtMobileNo1.Text = Conversions.ToString(pi.Address.MobileNo);
            txtEmail.Text = pi.Address.EmailAddress;
            // DOB is set only when present, and is written as dd/MM/yyyy to fit the mask.
            if (pi.DOB != null)
                mskDOB.Text = Strings.Format(Conversions.ToDate(pi.DOB), "dd/MM/yyyy");
            // The item whose text ends with ": " plus the code is chosen. For example, "PSU"
            // matches "Public Sector Unit : PSU". If several items match, the last one wins.
            foreach (object item in cboEmployerCategory.Items)
            {
                if (item.ToString().EndsWith(": " + pi.EmployerCategory))
                    cboEmployerCategory.Text = item.ToString();
            }
            txtAadharNo.Text = pi.AadhaarCardNo;
            // Return codes in the positions of the code list.
            int pos = Array.IndexOf(new long[] { 11, 12, 13, 14, 17, 18, 20, 16 }, itr.FilingStatus.ReturnFileSec);
            if (pos >= 0)
                cboReturnCode.SelectedIndex = pos;

            var inc = itr.IncomeDeductions;
            // The json values are copied as they stand. Nothing is summed here, unlike the Form 16
            // rows in FillfromDataBase.
            txtSal.Text = Conversions.ToString(inc.Salary);
            txtSalPer.Text = Conversions.ToString(inc.PerquisitesValue);
            txtSalLieu.Text = Conversions.ToString(inc.ProfitsInSalary);
            txtSal16iaDed.Text = Conversions.ToString(inc.DeductionUs16ia);
            txtSal16iiDed.Text = Conversions.ToString(inc.EntertainmntalwncUs16ii);
            txtSal16iiiDed.Text = Conversions.ToString(inc.ProfessionalTaxUs16iii);
            // Each presumptive block is optional. When a block is absent, its boxes keep the
            // values left by ClearForm or an earlier fill.
            if (itr.ScheduleBP != null && itr.ScheduleBP.PersumptiveInc44AD != null)
            {
                txtGTO44AD.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOver);
                txtGTO6Per.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per);
                txtGTO8Per.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per);
                txtTotal44AD.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD);
            }
            if (itr.ScheduleBP != null && itr.ScheduleBP.PersumptiveInc44ADA != null)
            {
                txtGTO44ADA.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44ADA.GrsReceipt);
                txt44ADA.Text = Conversions.ToString(itr.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA);
            }
            // TotalTaxPayable goes into the same box that FillfromDataBase fills from
            // TaxOnTotalIncome.
            if (itr.TaxComputation != null)
                txtTaxPayableIncome.Text = Conversions.ToString(itr.TaxComputation.TotalTaxPayable);
            if (itr.CreationInfo != null && itr.CreationInfo.IntermediaryCity != null)
                txtIntermediaryCity.Text = itr.CreationInfo.IntermediaryCity;
        }
    }
}

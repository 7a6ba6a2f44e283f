namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Drawing;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using System.IO;
    using FarPoint.Win.Spread;
    using System.Data;

    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        void frmITR2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        void frmITR2_Load(object sender, EventArgs e)
        {
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
            WindowState = FormWindowState.Maximized;
            blnLoadFormITR = true;

            cboReturnCode.Text = "21-139(8A)";
            TPITRMod1.AddExemptIteminList();
            cboCivilCode.SelectedIndex = 1;
            strAssessmentYear = Microsoft.VisualBasic.Strings.Mid(TPITRMod1.strAY, 1, 4);
            cboReturnType.SelectedIndex = 0;

            // populate drop down with State list
            cboState.Items.AddRange(TPITRMod1.arrStateList);

            // populate employer category list in sprSalary
            FarPoint.Win.Spread.CellType.ComboBoxCellType com1;
            FarPoint.Win.Spread.SheetView argSheet = sprSalary_Sheet1;
            clsITRItems.FillEmployerCategory(ref argSheet, 13);
            sprSalary_Sheet1 = argSheet;

            // populate state list in sprSalary
            com1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com1.Items = TPITRMod1.arrStateList;
            com1.MaxDrop = 10;
            com1.ListOffset = 0;
            com1.ListWidth = 0;
            com1.Editable = true;
            sprSalary_Sheet1.Columns[16].CellType = com1;
            spr80GA_Sheet1.Columns[3].CellType = com1;
            spr80GB_Sheet1.Columns[3].CellType = com1;
            spr80GC_Sheet1.Columns[3].CellType = com1;
            spr80GD_Sheet1.Columns[3].CellType = com1;
            spr80GGA_Sheet1.Columns[4].CellType = com1;
            sprImmovableAsset_Sheet1.Columns[6].CellType = com1;
            sprHouseProperty_Sheet1.Rows[2].CellType = com1;
            sprLTCGBuyer_Sheet1.Columns[8].CellType = com1;
            sprSTCGBuyer_Sheet1.Columns[8].CellType = com1;


            // populate country list in sprITR2SchdFSI,TR,FAA,FAB,FAC,FAD,FAE,FAF,FAG
            FarPoint.Win.Spread.CellType.ComboBoxCellType com2;
            com2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com2.Items = TPITRMod1.arrCountryList;
            com2.MaxDrop = 10;
            com2.ListOffset = 0;
            com2.ListWidth = 0;
            com2.Editable = true;
            sprITR2SchdFSI_Sheet1.Columns[0].CellType = com2;
            sprITR2SchdTR_Sheet1.Columns[0].CellType = com2;

            sprSchITR2FAA_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA2_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA3_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA4_Sheet1.Columns[0].CellType = com2;

            sprITR2SchFAB_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAC_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAD_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAF_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAG_Sheet1.Columns[0].CellType = com2;

            sprITR2SchFAE_Sheet1.Columns[10].CellType = com2;
            sprSTCG2_Sheet1.Columns[2].CellType = com2;
            sprDeduct8_Sheet1.Columns[2].CellType = com2;
            sprOS2_Sheet1.Columns[2].CellType = com2;
            sprImmovableAsset_Sheet1.Columns[7].CellType = com2;
            sprBankForeign_Sheet1.Columns[3].CellType = com2;
            sprHouseProperty_Sheet1.Rows[20].CellType = com2;
            sprEmtDTAA_Sheet1.Columns[2].CellType = com2;

            cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);

            FarPoint.Win.Spread.CellType.ComboBoxCellType com66;
            com66 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com66.Items = clsITRItems.arr89ACountryList;
            sprOS89A_Sheet1.Columns[0].CellType = com66;

            // populate assessment years list
            argSheet = sprBfCfLosses_Sheet1;
            TPITRMod1.PopulateAYInBFLosses(ref argSheet);
            sprBfCfLosses_Sheet1 = argSheet;

            Control argPanel = Panel1;
            TPITRMod1.TextBackColor(ref argPanel);
            Panel1 = (Panel)argPanel;
            Application.DoEvents();

            TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);

            // for getting IT password
            TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo ?? "";
            dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);

            TPITRMod1.strsql = "Select * from ITOptions";
            TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);

            TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where " + " AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            if (Connect.Getsqlvalue(TPITRMod1.strsql).ToString() == "NewRegime")
            {
                blnNewTaxRegime = true;
            }
            else
            {
                blnNewTaxRegime = false;
            }

            TPITRMod1.GetSharedFolderPath();

            strITRName = "ITR-2";
            streReturnFile = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            FillITRDetails("");
            ClearForm();
            if (TPITRMod1.blnImportITR)
            {
                string sFile;
                System.IO.DirectoryInfo dir = new System.IO.DirectoryInfo(Application.StartupPath + "\\ImportXML");
                System.IO.FileInfo Findfile = dir.GetFiles("*.json").First<System.IO.FileInfo>();
                sFile = Findfile.FullName;
                blnLoadFormITR = true;
                ImportFromJson(sFile);
                btnSaveToComputation_Click(null, null);
                ProjectData.EndApp();
            }
            cboReturnType.Text = "Original";
            clsSaveXMLtoDB objsaveXML;
            if (TPITRMod1.blnSaveinDB)
            {
                objsaveXML = new clsSaveXMLtoDB();
                objsaveXML.OpenDBfiles("ITR2", ".Json");
                if (objsaveXML.isfileAvailable == true)
                {
                    streReturnFile = objsaveXML.sFilePath;
                }
            }
            if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFile, Microsoft.VisualBasic.FileAttribute.Normal) != "")
            {
                ImportFromJson(streReturnFile);
                lblFillFrom.Text = "Filled from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else
            {
                lblFillFrom.Text = "Filled from Computation";
                lblFillFrom.ForeColor = Color.Blue;
                FillFromDataBase_Bank_Sal_HP_OS();
                foreach (Control ctrls in TabControl1.TabPages)
                {
                    Control argctrls = ctrls;
                    TPITRMod1.TextBackColor(ref argctrls);
                }
                cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
            }
            blnLoadFormITR = false;

            // add hint for controls ***********

            sprSalary.Tag = " Details of Income from salary";
            sprHouseProperty.Tag = " Details of Income from House Property";
            sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source";
            sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA";
            spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit";
            spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit";
            spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit";
            spr80GD.Tag = "Donations entitled for 50% deduction subject to qualifying limit";
            sprIncChargebleIT3.Tag = "Income chargeable to tax at special rates";
            sprAdvanceTax.Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax";
            sprTDS16.Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]";
            sprTDS16A.Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]";
            sprTDS26QB.Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)";
            sprITR2SchdTR.Tag = "Summary of tax relief claimed for taxes paid outside India";
            sprSchBA.Tag = "Other Bank Account Details  (Other Than Above)";
            sprMinorIncome.Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee";
            sprITR2SchdFSI.Tag = " Details of Income form outside India and tax relief";
            sprSchITR2FAA.Tag = " Details of Foreign Bank Accounts";
            sprITR2SchFAB.Tag = "Details of Financial Interest in any Entity";
            sprITR2SchFAC.Tag = "Details of Immovable Property";
            sprITR2SchFAD.Tag = "Details of any other Asset in the nature of Investment";
            sprITR2SchFAE.Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above.";
            sprITR2SchFAF.Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor";
            sprITR2SchFAG.Tag = "Details of  any other income derived from any source";
            sprITR2CoOwnerProp.Tag = "Property wise Detail of Co-Owner";
            sprTenantDetails.Tag = "Property wise Detail of Tenant";
            sprSTCG1.Tag = "Amount deemed to be short term capital gains under sections 54B";
            sprSTCG2.Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA";
            sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F";
            sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA";
            sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]";
            sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB";

            string majorVersion, minorVersion, BuildVersion;
            string strVersion;
            majorVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString();
            minorVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString();
            BuildVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString();
            strVersion = majorVersion.ToString() + "." + minorVersion + "." + BuildVersion;

            ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + strVersion.ToString();
            if (string.IsNullOrEmpty(strefilingPwd) && dtAssesseeInfo.Rows.Count > 0)
            {
                DataRow dr1 = dtAssesseeInfo.Rows[0];
                strefilingPwd = dr1["eFilePwd"].ToString();
            }
            TPITRMod1.strsql = "SELECT AckNo, FilledOn, Type FROM ReturnInfo25 WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'" + " UNION SELECT AckNo, FilledOn, Type FROM ReturnInfo WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'";
            dt1 = new System.Data.DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            int i;
            for (i = 0; i <= dt1.Rows.Count - 1; i++)
            {
                if (Microsoft.VisualBasic.Strings.Trim(dt1.Rows[i]["Type"].ToString().Replace("\r", "")) == "Original")
                {
                    strAckNo = dt1.Rows[i]["AckNo"].ToString();
                    strAckDate = dt1.Rows[i]["FilledOn"].ToString();
                }
            }
            dt1.Dispose();
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                if (TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString() == "True")
                    {
                        blnNonAck = true;
                    }
                }
            }
            mskFormDate.Text = System.DateTime.Now.Date.ToString("dd/MM/yyyy");
        }
    }
}

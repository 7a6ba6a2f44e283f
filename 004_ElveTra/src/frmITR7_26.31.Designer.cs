using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private bool blnSaveReturn;

        private void ImportJson10b(string FileName)
        {
            var innerJson = System.IO.File.ReadAllText(FileName);
            BriteRex.API21.FORM10B23MainWithMetaDataJson.Form10B23MainJson frm;
            if (innerJson.Contains("form10bInvestmentDetails"))
            {
                BriteRex.API21.FORM10B23MainWithMetaDataJson myForm = new BriteRex.API21.FORM10B23MainWithMetaDataJson();
                frm = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10B23MainWithMetaDataJson>(innerJson).data;
                if (frm == null) return;
            }
            else
            {
                BriteRex.API21.FORM10B23MainWithMetaDataJson myForm = new BriteRex.API21.FORM10B23MainWithMetaDataJson();
                frm = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10B23MainWithMetaDataJson>(innerJson).data;
                if (frm == null)
                {
                    frm = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.FORM10B23MainWithMetaDataJson.Form10B23MainJson>(innerJson);
                    if (frm == null) return;
                }
            }

            Sprform10b_Sheet1.Cells[0, 5].Value = frm.form10bnewOtherIncomeAmount3;
            Sprform10b_Sheet1.Cells[1, 5].Value = frm.form10bnewIncomeAmount2;
            Sprform10b_Sheet1.Cells[2, 5].Value = frm.form10bnewApplPrevAmt6;
            Sprform10b_Sheet1.Cells[3, 5].Value = frm.form10bnewApplPrevAmt7;
            Sprform10b_Sheet1.Cells[4, 5].Value = frm.form10bnewApplDisAmta;
            Sprform10b_Sheet1.Cells[5, 5].Value = frm.form10bnewApplDisAmtb;
            Sprform10b_Sheet1.Cells[6, 5].Value = frm.form10bnewApplDisAmte;
            Sprform10b_Sheet1.Cells[7, 5].Value = frm.form10bnewApplDisAmtf;
            Sprform10b_Sheet1.Cells[8, 5].Value = frm.form10bnewApplDisAmtg;
            Sprform10b_Sheet1.Cells[9, 5].Value = frm.form10bnewApplDisAmth;
            Sprform10b_Sheet1.Cells[10, 5].Value = frm.form10bnewApplDisAmti;
            Sprform10b_Sheet1.Cells[11, 5].Value = frm.form10bnewApplDisAmtj;
            Sprform10b_Sheet1.Cells[12, 5].Value = frm.form10bnewApplDisAmtl;
            Sprform10b_Sheet1.Cells[13, 5].Value = frm.form10bnewApplDisAmtn;
            Sprform10b_Sheet1.Cells[14, 5].Value = frm.form10bnewApplDisAmtm;
            Sprform10b_Sheet1.Cells[15, 5].Value = frm.form10bnewSectionAmtRs;
            Sprform10b_Sheet1.Cells[16, 5].Value = frm.form10bnewSectionAmtRs1;
            Sprform10b_Sheet1.Cells[17, 5].Value = frm.form10bnewSectionAmtRs6;
            Sprform10b_Sheet1.Cells[18, 5].Value = frm.form10bnewSectionAmtRs7;
            Sprform10b_Sheet1.Cells[19, 5].Value = frm.form10bnewSectionAmtRs9;
            Sprform10b_Sheet1.Cells[20, 5].Value = frm.form10bnewSectionAmtRs10;
            Sprform10b_Sheet1.Cells[21, 5].Value = frm.form10bnewOtherIncomeAmount1;
            Sprform10b_Sheet1.Cells[22, 5].Value = frm.form10bnewOtherIncomeAmount2;
            Sprform10b_Sheet1.Cells[23, 5].Value = frm.form10bnewOtherIncomeAmount;
            Sprform10b_Sheet1.Cells[24, 5].Value = frm.form10bnewElecModetot;
            Sprform10b_Sheet1.Cells[25, 5].Value = frm.form10bnewElecModetotA;
            Sprform10b_Sheet1.Cells[26, 5].Value = frm.form10bnewElecModetotB;
            Sprform10b_Sheet1.Cells[27, 5].Value = frm.form10bnewElecModetotC;
            Sprform10b_Sheet1.Cells[28, 5].Value = frm.form10bnewElecModetotD;
            Sprform10b_Sheet1.Cells[29, 5].Value = frm.form10bnewElecModetotE;

            Sprform10b_Sheet1.Cells[0, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtBusinessTrustIncome.Text);
            Sprform10b_Sheet1.Cells[1, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtExemption11C.Text);
            Sprform10b_Sheet1.Cells[2, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
            Sprform10b_Sheet1.Cells[3, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtRepaymentOfLoan.Text);
            Sprform10b_Sheet1.Cells[4, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
            Sprform10b_Sheet1.Cells[5, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtExemption11D2017.Text);
            Sprform10b_Sheet1.Cells[6, 3].Value = sprSchER_Sheet1.Cells[14, 3].Value;
            Sprform10b_Sheet1.Cells[7, 3].Value = sprSchER_Sheet1.Cells[16, 3].Value;
            Sprform10b_Sheet1.Cells[8, 3].Value = sprSchER_Sheet1.Cells[17, 3].Value;
            Sprform10b_Sheet1.Cells[9, 3].Value = sprSchER_Sheet1.Cells[19, 3].Value;
            Sprform10b_Sheet1.Cells[10, 3].Value = sprSchER_Sheet1.Cells[18, 3].Value;
            Sprform10b_Sheet1.Cells[11, 3].Value = sprSchER_Sheet1.Cells[20, 3].Value;
            Sprform10b_Sheet1.Cells[12, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtDeemedToBeApplied.Text);
            Sprform10b_Sheet1.Cells[13, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtAccumulatedAmtTotal.Text);
            Sprform10b_Sheet1.Cells[14, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtAmtAccumulated112.Text);
            Sprform10b_Sheet1.Cells[15, 3].Value = spr115BBI_Sheet1.Cells[1, 1].Value;
            Sprform10b_Sheet1.Cells[16, 3].Value = spr115BBI_Sheet1.Cells[0, 1].Value;
            Sprform10b_Sheet1.Cells[17, 3].Value = spr115BBI_Sheet1.Cells[2, 1].Value;
            Sprform10b_Sheet1.Cells[18, 3].Value = spr115BBI_Sheet1.Cells[3, 1].Value;
            Sprform10b_Sheet1.Cells[19, 3].Value = spr115BBI_Sheet1.Cells[4, 1].Value;
            Sprform10b_Sheet1.Cells[20, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtIncomeExemptionUs11.Text);
            Sprform10b_Sheet1.Cells[21, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtIncExp3BUS80G.Text);
            Sprform10b_Sheet1.Cells[22, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtIncExp1BUS80G.Text);
            Sprform10b_Sheet1.Cells[23, 3].Value = Microsoft.VisualBasic.Conversion.Val(txtIncomeChargeableUs12.Text);
            Sprform10b_Sheet1.Cells[24, 3].Value = sprSchER_Sheet1.Cells[24, 3].Value;
            Sprform10b_Sheet1.Cells[25, 3].Value = sprSchER_Sheet1.Cells[25, 3].Value;
            Sprform10b_Sheet1.Cells[26, 3].Value = sprSchER_Sheet1.Cells[26, 3].Value;
            Sprform10b_Sheet1.Cells[27, 3].Value = sprSchER_Sheet1.Cells[27, 3].Value;
            Sprform10b_Sheet1.Cells[28, 3].Value = sprSchER_Sheet1.Cells[28, 3].Value;
            Sprform10b_Sheet1.Cells[29, 3].Value = sprSchER_Sheet1.Cells[29, 3].Value;


        }

        private void PicSave_Click_1(System.Object sender, System.EventArgs e)
        {
            try
            {
                blnSaveReturn = true;

                if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) > 0)
                {
                    TPITRMod1.OldITRMsg();
                    return;
                }
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }

                string filename;
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                    filename = TPITRMod1.DBPath + @"\ITR\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                    filename = TPITRMod1.DBPath + @"\ITR\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                    filename = TPITRMod1.DBPath + @"\ITR\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
                else
                    filename = TPITRMod1.DBPath + @"\ITR\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
                string filepath = TPITRMod1.DBPath + @"\ITR";
                if (!FileIO.FileSystem.DirectoryExists(filepath))
                {
                    FileIO.FileSystem.CreateDirectory(filepath);
                }
                if (FileIO.FileSystem.FileExists(filename))
                {
                    FileIO.FileSystem.DeleteFile(filename);
                }
                if (GenerateJSon(filename) == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }

                if (TPITRMod1.blnSaveinDB)
                {
                    var obj = new clsSaveXMLtoDB();
                    obj.savefilestoDB("ITR7", filename);
                }

                lblFillFrom.Text = "Data Saved";
                lblFillFrom.ForeColor = System.Drawing.Color.Red;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var errorMessage = ex;
                string stformname = "frmITR7 - PicSave_Click";
                ClsError.LogError(ref stformname);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}

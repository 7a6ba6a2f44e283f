/*
 * Fills the Form 10B grid from a JSON file and saves the ITR-7 return to a file under the shared
 * data folder. ImportJson10b reads the file, tries two JSON shapes, and writes the imported
 * amounts into column 5 of Sprform10b_Sheet1. It then fills column 3 with the matching figures
 * already on this form, taken from text boxes and from the sprSchER and spr115BBI sheets.
 * PicSave_Click_1 builds the save path from TPITRMod1 state and hands the path to GenerateJSon. It
 * can then copy the file to the database and marks the form as saved.
 */
using System;
using System.IO;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using ElveTra;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Set to true at the start of every save click, before any check, so an early return still
        /// leaves it true.
        /// </summary>
        private bool blnSaveReturn;

        /// <summary>
        /// Reads the whole file into memory; an empty grid cell can result wherever the matching
        /// JSON property is null.
        /// </summary>
        private void ImportJson10b(string FileName)
        {
            string text = File.ReadAllText(FileName);
            FORM10B23MainWithMetaDataJson.Form10B23MainJson JsonData;
            // The search for this marker is case-sensitive (binary); when the marker is found,
            // only the wrapped shape with a data property is accepted.
            if (Strings.InStr(text, "form10bInvestmentDetails", CompareMethod.Binary) > 0)
            {
                new FORM10B23MainWithMetaDataJson();
                JsonData = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(text).data;
                // A null data section leaves the grid untouched.
                if (JsonData == null)
                {
                    return;
                }
            }
            else
            {
                new FORM10B23MainWithMetaDataJson();
                JsonData = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(text).data;
                // Without the marker, the wrapped shape is tried first and the bare
                // Form10B23MainJson object second; if both give null, nothing is written.
                if (JsonData == null)
                {
                    JsonData = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson.Form10B23MainJson>(text);
                    if (JsonData == null)
                    {
                        return;
                    }
                }
            }
            // Column 5 takes the imported values in rows 0 to 29, one property per row, in the
            // fixed order below.
            this.Sprform10b_Sheet1.Cells[0, 5].Value = JsonData.form10bnewOtherIncomeAmount3;
            this.Sprform10b_Sheet1.Cells[1, 5].Value = JsonData.form10bnewIncomeAmount2;
            this.Sprform10b_Sheet1.Cells[2, 5].Value = JsonData.form10bnewApplPrevAmt6;
            this.Sprform10b_Sheet1.Cells[3, 5].Value = JsonData.form10bnewApplPrevAmt7;
            this.Sprform10b_Sheet1.Cells[4, 5].Value = JsonData.form10bnewApplDisAmta;
            this.Sprform10b_Sheet1.Cells[5, 5].Value = JsonData.form10bnewApplDisAmtb;
            this.Sprform10b_Sheet1.Cells[6, 5].Value = JsonData.form10bnewApplDisAmte;
            this.Sprform10b_Sheet1.Cells[7, 5].Value = JsonData.form10bnewApplDisAmtf;
            this.Sprform10b_Sheet1.Cells[8, 5].Value = JsonData.form10bnewApplDisAmtg;
            this.Sprform10b_Sheet1.Cells[9, 5].Value = JsonData.form10bnewApplDisAmth;
            this.Sprform10b_Sheet1.Cells[10, 5].Value = JsonData.form10bnewApplDisAmti;
            this.Sprform10b_Sheet1.Cells[11, 5].Value = JsonData.form10bnewApplDisAmtj;
            this.Sprform10b_Sheet1.Cells[12, 5].Value = JsonData.form10bnewApplDisAmtl;
            this.Sprform10b_Sheet1.Cells[13, 5].Value = JsonData.form10bnewApplDisAmtn;
            this.Sprform10b_Sheet1.Cells[14, 5].Value = JsonData.form10bnewApplDisAmtm;
            this.Sprform10b_Sheet1.Cells[15, 5].Value = JsonData.form10bnewSectionAmtRs;
            this.Sprform10b_Sheet1.Cells[16, 5].Value = JsonData.form10bnewSectionAmtRs1;
            this.Sprform10b_Sheet1.Cells[17, 5].Value = JsonData.form10bnewSectionAmtRs6;
            this.Sprform10b_Sheet1.Cells[18, 5].Value = JsonData.form10bnewSectionAmtRs7;
            this.Sprform10b_Sheet1.Cells[19, 5].Value = JsonData.form10bnewSectionAmtRs9;
            this.Sprform10b_Sheet1.Cells[20, 5].Value = JsonData.form10bnewSectionAmtRs10;
            this.Sprform10b_Sheet1.Cells[21, 5].Value = JsonData.form10bnewOtherIncomeAmount1;
            this.Sprform10b_Sheet1.Cells[22, 5].Value = JsonData.form10bnewOtherIncomeAmount2;
            this.Sprform10b_Sheet1.Cells[23, 5].Value = JsonData.form10bnewOtherIncomeAmount;
            this.Sprform10b_Sheet1.Cells[24, 5].Value = JsonData.form10bnewElecModetot;
            this.Sprform10b_Sheet1.Cells[25, 5].Value = JsonData.form10bnewElecModetotA;
            this.Sprform10b_Sheet1.Cells[26, 5].Value = JsonData.form10bnewElecModetotB;
            this.Sprform10b_Sheet1.Cells[27, 5].Value = JsonData.form10bnewElecModetotC;
            this.Sprform10b_Sheet1.Cells[28, 5].Value = JsonData.form10bnewElecModetotD;
            this.Sprform10b_Sheet1.Cells[29, 5].Value = JsonData.form10bnewElecModetotE;
            // Column 3 is refilled from this form's current figures for the same 30 rows.
            // Conversion.Val gives 0 for empty or non-numeric text and reads only a leading
            // number, so "12abc" becomes 12.
            this.Sprform10b_Sheet1.Cells[0, 3].Value = Conversion.Val(this.txtBusinessTrustIncome.Text);
            this.Sprform10b_Sheet1.Cells[1, 3].Value = Conversion.Val(this.txtAmtExemption11C.Text);
            this.Sprform10b_Sheet1.Cells[2, 3].Value = Conversion.Val(this.txtAmtAppliedSpecifiedMode.Text);
            this.Sprform10b_Sheet1.Cells[3, 3].Value = Conversion.Val(this.txtRepaymentOfLoan.Text);
            this.Sprform10b_Sheet1.Cells[4, 3].Value = Conversion.Val(this.txtAmtDsllwblUs111RWS40AIA.Text);
            this.Sprform10b_Sheet1.Cells[5, 3].Value = Conversion.Val(this.txtAmtExemption11D2017.Text);
            // GetObjectValue gives the target cell its own copy of any boxed value type read from
            // the other sheet.
            this.Sprform10b_Sheet1.Cells[6, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[14, 3].Value);
            this.Sprform10b_Sheet1.Cells[7, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[16, 3].Value);
            this.Sprform10b_Sheet1.Cells[8, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[17, 3].Value);
            // Rows 9 and 10 take sprSchER rows 19 and 18 in that crossed order, unlike the rising
            // order around them.
            this.Sprform10b_Sheet1.Cells[9, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[19, 3].Value);
            this.Sprform10b_Sheet1.Cells[10, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[18, 3].Value);
            this.Sprform10b_Sheet1.Cells[11, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[20, 3].Value);
            this.Sprform10b_Sheet1.Cells[12, 3].Value = Conversion.Val(this.txtAmtDeemedToBeApplied.Text);
            this.Sprform10b_Sheet1.Cells[13, 3].Value = Conversion.Val(this.txtAmtAccumulatedAmtTotal.Text);
            this.Sprform10b_Sheet1.Cells[14, 3].Value = Conversion.Val(this.txtAmtAccumulated112.Text);
            // Rows 15 to 19 come from column 1 of spr115BBI in the row order 1, 0, 2, 3, 4.
            this.Sprform10b_Sheet1.Cells[15, 3].Value = RuntimeHelpers.GetObjectValue(this.spr115BBI_Sheet1.Cells[1, 1].Value);
            this.Sprform10b_Sheet1.Cells[16, 3].Value = RuntimeHelpers.GetObjectValue(this.spr115BBI_Sheet1.Cells[0, 1].Value);
            this.Sprform10b_Sheet1.Cells[17, 3].Value = RuntimeHelpers.GetObjectValue(this.spr115BBI_Sheet1.Cells[2, 1].Value);
            this.Sprform10b_Sheet1.Cells[18, 3].Value = RuntimeHelpers.GetObjectValue(this.spr115BBI_Sheet1.Cells[3, 1].Value);
            this.Sprform10b_Sheet1.Cells[19, 3].Value = RuntimeHelpers.GetObjectValue(this.spr115BBI_Sheet1.Cells[4, 1].Value);
            this.Sprform10b_Sheet1.Cells[20, 3].Value = Conversion.Val(this.txtIncomeExemptionUs11.Text);
            this.Sprform10b_Sheet1.Cells[21, 3].Value = Conversion.Val(this.txtIncExp3BUS80G.Text);
            this.Sprform10b_Sheet1.Cells[22, 3].Value = Conversion.Val(this.txtIncExp1BUS80G.Text);
            this.Sprform10b_Sheet1.Cells[23, 3].Value = Conversion.Val(this.txtIncomeChargeableUs12.Text);
            // Rows 24 to 29 copy the same row numbers of sprSchER column 3.
            this.Sprform10b_Sheet1.Cells[24, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[24, 3].Value);
            this.Sprform10b_Sheet1.Cells[25, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[25, 3].Value);
            this.Sprform10b_Sheet1.Cells[26, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[26, 3].Value);
            this.Sprform10b_Sheet1.Cells[27, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[27, 3].Value);
            this.Sprform10b_Sheet1.Cells[28, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[28, 3].Value);
            this.Sprform10b_Sheet1.Cells[29, 3].Value = RuntimeHelpers.GetObjectValue(this.sprSchER_Sheet1.Cells[29, 3].Value);
        }
        private void txtTotLTCGBF23July_TextChanged(object sender, EventArgs e)
        {
            // Each edit of this box resets the total to the sum of the two date-split boxes:
            // "1000" and "250.5" give "1250.5", and empty text counts as 0.
            this.txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(this.txtTotLTCGBF23July.Text) + Conversion.Val(this.txtTotLTCGAF23July.Text));
        }

        private void PicSave_Click_1(object sender, EventArgs e)
        {
            try
            {
                this.blnSaveReturn = true;
                // The years are compared as strings, so "2025-26" passes and "2026-27" or any
                // later year of the same pattern is stopped after a message.
                if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
                {
                    TPITRMod1.OldITRMsg();
                    return;
                }
                // With no shared folder set, nothing is written and the user is asked to set it
                // first.
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                string Fname;
                // Each return type adds a one-letter suffix to the name. With DBPath "C:\Data",
                // assessee 15 and year "2025-26", a Revised return is saved as "C:\Data\ITR\ITR-7
                // 15 2025-26R". An original return has no suffix.
                if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
                }
                else
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
                }
                string Dname = TPITRMod1.DBPath + "\\ITR";
                // The ITR subfolder is created on first use so GenerateJSon has a folder to write
                // into.
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(Dname))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(Dname);
                }
                // Any earlier file for the same assessee, year and return type is deleted before
                // the new one is generated.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(Fname))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(Fname);
                }
                bool _blnGenerate = this.GenerateJSon(Fname);
                // A false result only shows an error message; the method still goes on to the
                // database copy and the "Data Saved" label.
                if (_blnGenerate == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // When blnSaveinDB is set, the saved file is also passed to the database under the
                // "ITR7" key.
                if (TPITRMod1.blnSaveinDB == true)
                {
                    clsSaveXMLtoDB objSaveXMLFiles = new clsSaveXMLtoDB();
                    objSaveXMLFiles.savefilestoDB("ITR7", Fname);
                }
                this.lblFillFrom.Text = "Data Saved";
                this.lblFillFrom.ForeColor = System.Drawing.Color.Red;
            }
            catch (Exception exc)
            {
                // SetProjectError puts the exception into the Visual Basic Err state before the
                // error is logged under this routine's name. ClearProjectError resets that state
                // afterwards.
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string op = "frmITR7 - PicSave_Click";
                // LogError takes the routine name by reference, so the name has to be held in a
                // local variable.
                ClsError.LogError(ref op);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}

/*
 * Fills and recalculates the schedules of an ITR-7 return form, which are held in FarPoint Spread
 * grids and text boxes, and writes the return out as JSON or as a Word/PDF preview. Loan-interest
 * rows are read from the database by assessee number and assessment year into a grid, and
 * house-property columns are worked out one at a time before the totals are summed across all
 * filled columns. The chosen filing clause decides which exemption sections the combo offers. A
 * fixed list of section codes then decides whether income figures move into a second set of boxes,
 * with the first set zeroed, or whether the second set is zeroed instead. The button handlers run
 * validation, JSON generation (after year, revision and license checks) and bookmark-based Word
 * output. They share the query string, assessee number and year held in TPITRMod1.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.Win.Spread;
using System.Diagnostics;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Row 0 supplies the assessee name for the suggested JSON file name, so this table must
        /// hold at least one row before PicGenerateJson_Click builds that name.
        /// </summary>
        DataTable dtAssesseeInfo;

        /// <summary>
        /// Set by Applicability_PartBTIB1: true only when the selected exemption section appears in
        /// ArrPartBT1AppItem.
        /// </summary>
        private bool blnPartBTIB2;
        /// <summary>
        /// Holds full "code:label" strings, so a combo entry matches only if its text is exactly
        /// the same. It must already exist before FillArrPartBT1AppItem calls AddRange on it.
        /// </summary>
        private ArrayList ArrPartBT1AppItem;

        /// <summary>
        /// Copies each saved loan row for the current assessee and year into sprHPInterest, one
        /// grid row per record and in record order.
        /// </summary>
        private void FillHPInterestonBorrowedcapital()
        {
            // The query string lives in shared module state, so this overwrites whatever query was
            // built there before.
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    // The grid grows one row at a time only when the records outnumber its rows;
                    // rows past the last record are left as they were.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                    {
                        sprHPInterest_Sheet1.RowCount += 1;
                    }
                    sprHPInterest_Sheet1.Cells[i, 0].Text = dt.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = dt.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = dt.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = dt.Rows[i]["LoanACNo"].ToString();
                    // The sanction date is written only when it parses as a date; otherwise the
                    // cell keeps its previous text.
                    if (Information.IsDate(dt.Rows[i]["LoanSanctionDate"].ToString()))
                        sprHPInterest_Sheet1.Cells[i, 4].Text = dt.Rows[i]["LoanSanctionDate"].ToString();
                    // Val reads the leading number and gives 0 for empty or non-numeric text, e.g.
                    // "" becomes "0" and "12abc" becomes "12".
                    sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString((Conversion.Val(dt.Rows[i]["LoanTotAmt"].ToString())));
                    sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["LoanOutStandingAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString((Conversion.Val(dt.Rows[i]["IntAmt"].ToString())));
                }
            }
            // The change handler is called directly with null arguments so that dependent values
            // are recomputed even when no rows were found.
            sprHPInterest_Change(null, null);

        }

        /// <summary>
        /// Clearing runs before filling so that values entered earlier do not survive next to the
        /// values loaded from computation; the label then shows the user where the data came from.
        /// </summary>
        private void PicFillFrmComputation_Click(System.Object sender, System.EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            ClearForm();
            FillFromDataBase();
            this.Cursor = Cursors.Default;
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
        }

        /// <summary>
        /// Recomputes one property column in sprHouseProperty and then re-sums every column into
        /// the total boxes. Example: annual value 100000, unrealised rent 5000 and taxes 10000 give
        /// row 12 = 15000 and row 13 = 85000. With rows 14 and 15 at 25500 and 20000, row 16 =
        /// 45500, and with arrears row 17 at 0, row 18 = 85000 − 45500 + 0 = 39500.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            var _with39 = sprHouseProperty_Sheet1;
            double dblAnnualValue = Conversion.Val(_with39.Cells[9, intCol].Value);
            double dblRentUnrealised = Conversion.Val(_with39.Cells[10, intCol].Value);
            double dblTaxesPaid = Conversion.Val(_with39.Cells[11, intCol].Value);
            double zfltTotlabc = dblRentUnrealised + dblTaxesPaid;
            _with39.Cells[12, intCol].Value = zfltTotlabc;
            _with39.Cells[13, intCol].Value = dblAnnualValue - zfltTotlabc;
            // The balance is clamped at zero: annual value 10000 with taxes 15000 gives −5000,
            // which is stored as 0 before rows 16 to 18 use it.
            if (Conversion.Val(_with39.Cells[13, intCol].Value) < 0)
            {
                _with39.Cells[13, intCol].Value = 0;
            }
            _with39.Cells[16, intCol].Value = Conversion.Val(_with39.Cells[14, intCol].Value) + Conversion.Val(_with39.Cells[15, intCol].Value);
            _with39.Cells[18, intCol].Value = Conversion.Val(_with39.Cells[13, intCol].Value) - Conversion.Val(_with39.Cells[16, intCol].Value) + Conversion.Val(_with39.Cells[17, intCol].Value);
            // The totals are blanked first because the loop adds onto their current text; Val of
            // an empty box is 0.
            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            txtTotalHPIncome.Text = "";
            txtTotalHousePropIncome.Text = "";
            txtHPArrears.Text = "";
            // Column 0 is skipped, and the sum runs to the last non-empty column, so a property
            // column past that point is not counted.
            for (int i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value));
                // Only row 18 is rounded, column by column, before it is added: 39500.4 and 1000.6
                // give 39500 + 1001 = 40501.
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));
            }
        }

        /// <summary>
        /// The JSON check runs here with argument 0, and after generation with 1. The warning that
        /// follows appears whenever the project/institution grid has no filled rows.
        /// </summary>
        private void PicValidateData_Click(System.Object sender, System.EventArgs e)
        {
            CheckJsonForValidation(0);
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount == 0)
            {
                MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "GalreRen IT", MessageBoxButtons.OK);
            }
        }

        private void FillArrPartBT1AppItem()
        {
            // Each entry is the full combo text, code and label together. Sections offered by
            // ListExemptionClaimed but absent here, such as "11:Section 11" or "23CIV:Section
            // 10(23C)(iv)", fall into the else branch of Applicability_PartBTIB1.
            string[] strItem = { "13A:Section 13A", "13B:Section 13B", "21:Section(10(21))", "22B:Section 10(22B)", "23A:Section 10(23A)", "23B:Section 10(23B)", "23EC:Section 10(23EC)", "23ED:Section 10(23ED)", "23EE:Section 10(23EE)", "29A:Section 10(29A)", "23CIIIAB:Section 10(23C)(iiiab)", "23CIIIAC:Section 10(23C)(iiiac)", "23CIIIAD:Section 10(23C)(iiiad)", "23CIIIAE:Section 10(23C)(iiiae)", "23D:Section 10(23D)", "23DA:Section 10(23DA)", "23FB:Section 10(23FB)", "24:Section(10(24))", "26:Section(10(46))", "47:Section(10(47))" };
            ArrPartBT1AppItem.AddRange(strItem);
        }
        private void Applicability_PartBTIB1()
        {
            // The flag is reset first so that it reflects only the section selected now.
            blnPartBTIB2 = false;
            if (ArrPartBT1AppItem.Contains(this.cboSecExemptionClaimed.Text))
            {
                blnPartBTIB2 = true;
                // The first-set values are copied into the T2 boxes before the first set is zeroed
                // below; reversing that order would copy zeros.
                txtT2STCG20Per.Text = txtTISTCG20Per.Text;
                txtT2STCG30Per.Text = txtTISTCG30Per.Text;
                txtT2STCGDTAA.Text = txtTISTCGDTAA.Text;
                txtT2STCGApp.Text = txtTISTCGApp.Text;
                txtT2LTCG125Per.Text = txtTILTCG125Per.Text;
                txtT2LTCGDTAA.Text = txtTILTCGDTAA.Text;

                // Other-sources income comes from txtOtherIncomeOthSource through Val, so empty
                // text gives 0; txtIncomFromOtherSources is zeroed rather than copied.
                txtT2OS.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
                txtt2CurrentYearLoss.Text = txtCurrentYearLoss.Text;
                txtt2IncChargeableTaxSplRates.Text = txtSpecialRateIncome.Text;
                txtt2IncChrgbleMaxMarginalRates.Text = txtAggregateBTI17.Text;
                txtHPIncome.Text = Conversions.ToString(0);
                txtProfitGains.Text = Conversions.ToString(0);
                txtTISTCG20Per.Text = Conversions.ToString(0);
                txtTISTCG30Per.Text = Conversions.ToString(0);
                txtTISTCGDTAA.Text = Conversions.ToString(0);
                txtTISTCGApp.Text = Conversions.ToString(0);
                txtTILTCG125Per.Text = Conversions.ToString(0);
                txtTILTCGDTAA.Text = Conversions.ToString(0);
                txtIncomFromOtherSources.Text = Conversions.ToString(0);
                txtCurrentYearLoss.Text = Conversions.ToString(0);
                txtSpecialRateIncome.Text = Conversions.ToString(0);

                txtAnonymousDonations.Text = Conversions.ToString(0);
                txtIncCharge115BBI.Text = Conversions.ToString(0);
                txtAggregateBTI17.Text = Conversions.ToString(0);



            }
            else
            {
                // For sections not on the list, only the second set is zeroed and the first-set
                // boxes keep their values.
                txtBt2IncomeFromHP.Text = Conversions.ToString(0);
                txtt2ProfBusGain.Text = Conversions.ToString(0);
                txtT2STCG20Per.Text = Conversions.ToString(0);
                txtT2STCG30Per.Text = Conversions.ToString(0);
                txtT2STCGDTAA.Text = Conversions.ToString(0);
                txtT2STCGApp.Text = Conversions.ToString(0);
                txtT2LTCG125Per.Text = Conversions.ToString(0);
                txtT2LTCGDTAA.Text = Conversions.ToString(0);
                txtT2OS.Text = Conversions.ToString(0);
                txtt2CurrentYearLoss.Text = Conversions.ToString(0);
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(0);
                txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(0);
            }
        }
        /// <summary>
        /// Rebuilds the combo for a filing clause; a clause that matches no case leaves the combo
        /// empty. The items use the same "code:label" text that Applicability_PartBTIB1 matches
        /// against.
        /// </summary>
        private void ListExemptionClaimed(string strSection)
        {
            cboSecExemptionClaimed.Items.Clear();
            var _with1 = cboSecExemptionClaimed;
            switch (strSection)
            {
                case "139-4A":
                    {
                        _with1.Items.Add("11:Section 11");
                        break;
                    }

                case "139-4B":
                    {
                        _with1.Items.Add("13A:Section 13A");
                        _with1.Items.Add("13B:Section 13B");
                        break;
                    }

                case "139-4C":
                    {
                        _with1.Items.Add("21:Section(10(21))");
                        _with1.Items.Add("22B:Section 10(22B)");
                        _with1.Items.Add("23A:Section 10(23A)");
                        _with1.Items.Add("23B:Section 10(23B)");
                        _with1.Items.Add("23CIIIAB:Section 10(23C)(iiiab)");
                        _with1.Items.Add("23CIIIAC:Section 10(23C)(iiiac)");
                        _with1.Items.Add("23CIIIAD:Section 10(23C)(iiiad)");
                        _with1.Items.Add("23CIIIAE:Section 10(23C)(iiiae)");
                        _with1.Items.Add("23CIV:Section 10(23C)(iv)");
                        _with1.Items.Add("23CV:Section 10(23C)(v)");
                        _with1.Items.Add("23CVI:Section 10(23C)(vi)");
                        _with1.Items.Add("23CVIA:Section 10(23C)(via)");
                        _with1.Items.Add("23D:Section 10(23D)");
                        _with1.Items.Add("23DA:Section 10(23DA)");
                        _with1.Items.Add("23FB:Section 10(23FB)");
                        _with1.Items.Add("24:Section(10(24))");
                        _with1.Items.Add("26:Section(10(46))");
                        _with1.Items.Add("47:Section(10(47))");
                        _with1.Items.Add("23AAA:Section 10((23AAA)");
                        _with1.Items.Add("23EC:Section 10(23EC)");
                        _with1.Items.Add("23ED:Section 10(23ED)");
                        _with1.Items.Add("23EE:Section 10(23EE)");
                        _with1.Items.Add("29A:Section 10(29A)");
                        break;
                    }

                case "139-4D":
                    {
                        _with1.Items.Add("2135I:Section 10(21) read with section 35(1)");
                        break;
                    }
            }

        }

        /// <summary>
        /// Runs the year, revision and license gates, asks where to save, writes the JSON,
        /// validates it, and then warns about refund accounts shared with other assessees. Any
        /// exception is logged and reported instead of being raised.
        /// </summary>
        private void PicGenerateJson_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                // This is an ordinal string comparison, so "2027-28" sorts after "2026-27" and
                // stops here with the old-ITR message.
                if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) > 0 == true)
                {
                    TPITRMod1.OldITRMsg();

                    return;
                }
                else
                {
                    TPITRMod1.strsql = "Select * from DatabaseVersion";
                    // Revision is read from the first DatabaseVersion row and rounded; any value
                    // above 10 shows the message and stops generation.
                    if ((int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
                    {
                        MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Bluefield Software Co. - 000-000-0000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
                    }

                // A false license check stops generation without a message from this handler.
                if (Connect.CheckFreeLicense(cboReturnCode.Text) == false)
                    return;

                    blnSaveReturn = false;
                    SaveFileDialog dlg = new SaveFileDialog();
                    // The dialog starts in the 'XMLFolder' option folder only when that option
                    // exists and the folder is on disk.
                    if (TPITRMod1.dtOption.Rows.Count > 0)
                        if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                            if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                                dlg.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                    dlg.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                    dlg.FilterIndex = 0;

                    // The return type index picks the suffix after the PAN: 1 gives "7R", 2 gives
                    // "7T", 3 gives "7P" and any other value gives "7". The first four characters
                    // of the year follow, so "2026-27" adds "2026".
                    if (cboReturnType.SelectedIndex == 1)
                    {
                        dlg.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7R" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 2)
                    {
                        dlg.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7T" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 3)
                    {
                        dlg.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7P" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else
                    {
                        dlg.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    // Cancelling returns before strITRFile is changed and before anything is
                    // written.
                    if (dlg.ShowDialog() == System.Windows.Forms.DialogResult.Cancel)
                    {
                        return;
                    }
                    TPITRMod1.strITRFile = dlg.FileName;
                    GenerateJSon(dlg.FileName);
                }
                // This second validation pass runs only when none of the checks above returned
                // early.
                CheckJsonForValidation(1);

                string strMessage;
                // For every refund row marked exactly "Yes" (case-sensitive), the account number
                // is looked up among other assessees' bank records, with single quotes doubled,
                // and a match is reported by assessee name.
                for (var j = (short)0; j <= sprSchBA_Sheet1.NonEmptyRowCount - 1; j++)
                {
                    if ((string.Compare(sprSchBA_Sheet1.Cells[j, 3].Text, "Yes", false) == 0))
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[j, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        strMessage = (Connect.Getsqlvalue(TPITRMod1.strsql, null)).ToString();
                        if (string.Compare(strMessage, "") != 0)
                        {
                            strMessage = strMessage + "#. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + strMessage + "' please check.";
                            Interaction.MsgBox(strMessage, MsgBoxStyle.Information, null);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // The procedure name is passed to the logger before ReportErrors shows the error,
                // and the project error is cleared afterwards.
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR7 - PicGeneratJson";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


        /// <summary>
        /// Builds the Word copy of the return from the ITR7-26 template and then either converts it
        /// to PDF or opens it.
        /// </summary>
        private void PicPreview_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                // The PAN is required because it forms part of the output file name.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    MessageBox.Show("Enter PAN of the Assessee after that click here.", Application.ProductName, MessageBoxButtons.OK);
                    return;
                }

                this.Cursor = Cursors.WaitCursor;

                string word_rt = Application.StartupPath + "\\Report\\ITR7-26";

                // The template is loaded with automatic format detection; the section writers fill
                // its bookmarks in place.
                WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR7-26", Syncfusion.DocIO.FormatType.Automatic);
                BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
                // Both formats use Times New Roman at 9 pt and differ only in weight. The bold
                // format goes to every writer, while the plain one goes only to WordHP.
                WCharacterFormat paraFormatBold = new WCharacterFormat(doc);
                WCharacterFormat paraFormatSimple = new WCharacterFormat(doc);
                paraFormatBold.Bold = true;
                paraFormatBold.FontSize = 9f;
                paraFormatBold.FontName = "Times New Roman";
                paraFormatSimple.Bold = false;
                paraFormatSimple.FontSize = 9f;
                paraFormatSimple.FontName = "Times New Roman";

                // Each writer receives the same navigator and document by reference, so all
                // sections land in one document that is saved once at the end.
                WordPI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordLA_ET_VC_AI_ER(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordCG_OS_OA_BP(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                Word115TD_BTI_BTII(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordBS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordI_J_K(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordEC_IE(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordHP(ref bookmarksNavigator, ref paraFormatBold, ref doc, ref paraFormatSimple);
                WordCYLA_PTI_SI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordIT_TDS_TCS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordVerification(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFSI_TR_SH_BA(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFA(ref bookmarksNavigator, ref paraFormatBold, ref doc);

                // The file is saved under ITRWord, named from the PAN and the financial year.
                // ConvertPDF receives that same path without the ".docx" extension.
                doc.Save(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                if (chkPDF.Checked)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
                }
                else
                {
                    // Without the PDF option, the saved .docx is opened through the shell with its
                    // associated program.
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // The error is logged under this procedure's name and shown, as in the JSON
                // handler.
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR7 - PicPreview_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }



        }
    }
}

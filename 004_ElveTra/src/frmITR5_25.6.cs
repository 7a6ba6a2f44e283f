/*
 * Handles the toolbar and function-key actions of a form for preparing an income tax return. It
 * can fill the form from the computation database, import a json file, validate the data and
 * generate a json file. Json generation first runs gate checks and asks for a path. It then writes
 * and validates the file, cross-checks grid cells against text boxes, and shows all warnings
 * together in one message box. The constructor wires the Load, FormClosing and KeyDown handlers,
 * creates the field DataTables and makes the form an MDI child of the main form. Three loss text
 * boxes keep the remaining-loss row of the current-year set-off grid up to date.
 */
using System;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ElvaTec;
using DataTable = System.Data.DataTable;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Any gate check that fails returns before a file is written. Once the file is generated
        /// and validated, every later check only appends text to strBankName, which gathers all
        /// warnings, not just bank ones, so none of them stops generation. Any exception is logged
        /// through ClsError and the handler returns normally.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {
            try
            {

                // The years share the "YYYY-YY" width, so an ordinal string comparison orders them
                // by year: "2027-28" compares at or above "2026-27" and triggers the OldITRMsg
                // check. A true result ends generation.
                if (TPITRMod1.strAY.CompareTo("2026-27") >= 0)
                {
                    if (TPITRMod1.OldITRMsg())
                    {
                        return;
                    }
                }
                TPITRMod1.strsql = "Select * from DatabaseVersion";
                // The Revision value in the first row of DatabaseVersion is read with Val, so
                // non-numeric text counts as 0, then rounded. Any value above 10 blocks
                // generation. An empty table makes Rows[0] throw, and the catch block below
                // handles that.
                if (Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
                {
                    System.Windows.Forms.MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Softworks Ltd - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }

                // A false result from CheckFreeLicense for the selected return code stops
                // generation here, and this method shows no message of its own.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }
                blnSaveReturn = false;
                SaveFileDialog sfd1 = new SaveFileDialog();
                // The suggested folder comes from the XMLFolder row of the option table. It is
                // used only when that row exists and the folder is present on disk; otherwise the
                // dialog keeps its default folder.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    sfd1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }

                sfd1.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                sfd1.FilterIndex = 0;
                // The suggested name is the trimmed assessee name, "_", the PAN text, "5", a
                // letter for return types 1 to 3 (R, T or D) and the first four characters of the
                // assessment year. For example, type 1 with year "2025-26" gives
                // "Name_<PAN>5R2025". Any other index adds no letter. dtAssesseeInfo must already
                // hold at least one row.
                if (cboReturnType.SelectedIndex == 1)
                {
                    sfd1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    sfd1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    sfd1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5D" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    sfd1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5" + Strings.Left(TPITRMod1.strAY, 4);
                }

                // Cancelling leaves strITRFile unchanged, because it is assigned only after a path
                // has been chosen.
                if ((sfd1.ShowDialog() == DialogResult.Cancel))
                {
                    return;
                }

                TPITRMod1.strITRFile = sfd1.FileName;

                GenerateJson(sfd1.FileName);
                // Argument 1 runs the validation after generation, while the validate-data button
                // passes 0.
                CheckXMLFileForValidation(1);
                string strBankName = "";
                double dblGST = 0;
                short j;
                string strAssesseeName;
                // For each non-empty row of the bank grid marked "Yes" in column 3, the account
                // number in column 2 is looked up under other assessee numbers. Single quotes in
                // it are doubled for the SQL literal. A non-empty name found this way adds a
                // warning that the refund account also belongs to that assessee.
                for (j = 0; j
                         <= (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); j++)
                {
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[j, 3].Text, "Yes", false) == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[j, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        strAssesseeName = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        if (Operators.CompareString(strAssesseeName.ToString(), "", false) != 0)
                        {
                            strBankName = strBankName + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + strAssesseeName.ToString() + "' please check.";
                        }
                    }
                }
                dblGST = 0;
                // The non-short-circuit & evaluates all six balance sheet cells in column 7. The
                // warning is added only when every one of them is zero, taken as empty books.
                if ((Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 7].Value) == 0)
                    & (Conversion.Val(sprBalanceSheet_Sheet1.Cells[121, 7].Value) == 0)
                    & (Conversion.Val(sprBalanceSheet_Sheet1.Cells[124, 7].Value) == 0)
                    & (Conversion.Val(sprBalanceSheet_Sheet1.Cells[125, 7].Value) == 0)
                    & (Conversion.Val(sprBalanceSheet_Sheet1.Cells[126, 7].Value) == 0)
                    & (Conversion.Val(sprBalanceSheet_Sheet1.Cells[127, 7].Value) == 0))

                {
                    strBankName = strBankName + "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9).\r\n";
                }

                // Adds only the positive values in column 6 of P&L rows 2 to 12, which is 11 rows.
                // For example, values 500, -200 and 300 give 800, because the negative value is
                // skipped.
                short n = 2;
                do
                {
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[n, 6].Value) > 0)
                    {
                        dblGST = dblGST + (Conversion.Val(sprPLAccount_Sheet1.Cells[n, 6].Value));
                    }
                    n = (short)unchecked(n + 1);
                }
                while (n <= 12);

                // The warning is added when that P&L total is below schedule BP column 5 rows 4 to
                // 8 plus row 32, and rows 4 to 8 plus row 33 add up to more than zero. The message
                // itself shows P&L row 13 and the row 33 version of the BP sum.
                if (dblGST < (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value)
                              + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value)
                              + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value))

                    & (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value)
                       + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value)) > 0)
                {
                    strBankName = strBankName + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString()
                                  + " should be same as Schedule BP Sr.No (3 + 5) Rs."
                                  + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value)).ToString() + "\r\n";
                }
                // The house-property amount in BP row 4 must not exceed the total annual letable
                // value, otherwise a warning is added.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    strBankName = strBankName + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n";
                }

                // dblGST is reset and reused to total capital-gain figures. It adds columns from 4
                // onward of row 4 in both land grids, plus fixed cells of the STCG, LTCG, DPM and
                // DOA grids. The loops use the class member i as their counter.
                dblGST = 0;

                for (i = 4; i
                         <= (sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); i++)
                {
                    dblGST = dblGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);
                }
                for (i = 4; i
                         <= (sprLTCGLand_Sheet1.NonEmptyColumnCount - 1); i++)
                {
                    dblGST = dblGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);
                }
                dblGST = dblGST + Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) +
                         Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) +
                         Conversion.Val(sprSTCG_Sheet1.Cells[24, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[49, 4].Value);

                dblGST = dblGST + Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value)
                         + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[18, 4].Value) +
                         Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) +
                         Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value);

                dblGST = dblGST + Conversion.Val(sprDPM_Sheet1.Cells[1, 1].Value)
                         + Conversion.Val(sprDPM_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 4].Value);

                dblGST = dblGST + Conversion.Val(sprDPM_Sheet1.Cells[4, 1].Value)
                         + Conversion.Val(sprDPM_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[4, 3].Value);

                dblGST = dblGST + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value)
                         + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value)
                         + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);

                dblGST = dblGST + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value)
                         + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value)
                         + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                // The capital-gain amount in BP row 5 must be positive and greater than the
                // schedule CG figure for this warning to fire.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text)
                    & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0)
                {
                    strBankName = strBankName + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }
                // The limit here is other gross income plus txtOSTotSI, but the message shows only
                // the other gross income figure.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)))
                {
                    strBankName = strBankName + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + Conversion.Val(txtOtherGrossIncome.Text).ToString() + "\r\n";
                }
                // The limit is the EI total minus net agricultural income plus gross agricultural
                // income. For example, 100000 - 40000 + 60000 gives 120000, and a BP row 32 value
                // above that adds the warning.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) > ((Conversion.Val(txtISchEITotal.Text) - Conversion.Val(this.txtNetAgriIncome.Text)) + Conversion.Val(txtGrossAgri.Text)))
                {
                    strBankName = strBankName + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
                }
                // All three conditions must hold: an Original return, a return code starting with
                // "12-" and a zero fee u/s 234F.
                if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0
                    & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0)
                {
                    strBankName = strBankName + " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }

                dblGST = 0;
                // This check applies only to the "Any Other AOP/BOI" sub-status. An empty member
                // grid adds the message once, and the share total of 0 then fails the 100 test and
                // adds it a second time. The comparison is exact on a double, so shares of 33.33
                // three times give 99.99 and also trigger the message.
                if (Operators.CompareString(cboStatus.Text, "AOP/BOI", false) == 0 & Operators.CompareString(cboSubStatus.Text, "Any Other AOP/BOI", false) == 0)
                {
                    if (sprMemberInfo_Sheet1.NonEmptyRowCount == 0)
                    {
                        strBankName = strBankName + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                    for (i = 0; i <= (sprMemberInfo_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        dblGST = dblGST + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 5].Value);
                    }
                    if (dblGST != 100)
                    {
                        strBankName = strBankName + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                }
                if (Operators.CompareString(strBankName, "", false) != 0)
                {
                    // The warnings are shown in one critical box only when at least one check
                    // added text.
                    Interaction.MsgBox(strBankName, MsgBoxStyle.Critical);
                }
            }
            catch (Exception ex)
            {
                // All handlers here use the same pattern: record the project error, log it with
                // the handler's name, report it, then clear it.
                ProjectData.SetProjectError(ex);
                Exception exception1 = ex;
                string strError = "frmITR5 - PicGenerateXML_Click";
                ClsError.LogError(ref strError);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void PicImportXML_Click(object sender, EventArgs e)
        {
            System.Windows.Forms.OpenFileDialog OpenFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            OpenFileDialog1.DefaultExt = ".json";
            OpenFileDialog1.Filter = "json File (*.json)|*.json";
            if (OpenFileDialog1.ShowDialog() != DialogResult.Cancel)
            {
                // The form is cleared before import so that values from an earlier return do not
                // mix with the file's values. The save-to-computation button is shown only after
                // an import.
                ClearForm();
                ImportFromJson(OpenFileDialog1.FileName);
                lblFillFrom.Text = "Form json File";
                lblFillFrom.ForeColor = Color.Blue;
                btnSaveToComputation.Visible = true;
            }
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckXMLFileForValidation(0);


        }

        private void picValidateXML_Click(object sender, EventArgs e)
        {
            JsonValidationSW objpic = new JsonValidationSW();
            // Opens json validation for ITR type "5".
            objpic.ITRSelection("5", "");
        }

        /// <summary>
        /// The event handlers are attached and the field DataTables created before
        /// InitializeComponent runs. The form is then attached as an MDI child of the main form.
        /// </summary>
        public frmITR5_25()
        {
            Load += frmITR5_Load;
            FormClosing += frmITR5_FormClosing;
            KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR516_KeyDown);
            this.dtAssesseeInfo = new DataTable();
            this.dtTaxDetails = new DataTable();
            blnBPSetOff = false;
            blnAutoCalculate = false;
            blnNonAck = false;
            dtLTCG_9dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtLTCG_2a = new DataTable();
            dtLTCG_2dDed = new DataTable();
            dtLTCG_Improve = new DataTable();
            dtSTCG_DeemedCG = new DataTable();
            dtSTCG_6FDed = new DataTable();
            dtSTCG_LandDed = new DataTable();
            dtSTCG_Land = new DataTable();
            dtSTCG_2a = new DataTable();
            dtPL_TR_OOR = new DataTable();
            dtPL_TR_ODE = new DataTable();
            dtPL_AOI = new DataTable();
            dtPL_OthEx = new DataTable();
            dtPL_BadD = new DataTable();
            dtPL_OthBadD = new DataTable();
            dtPL_44AE = new DataTable();
            dtBP_Exempt = new DataTable();
            dtBP_IncCredited = new DataTable();
            intM = 0;
            InitializeComponent();
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;

        }

        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                // The form is cleared before the database fill, as in the import path. The wait
                // cursor is set back only when both steps finish.
                ClearForm();
                FillFromDataBase();
                this.Cursor = Cursors.Default;
                lblFillFrom.Text = "Filled From Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exception1 = ex;
                string strError = "frmITR5 - PicFillFrmComputation_Click";
                ClsError.LogError(ref strError);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void frmITR5_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile r = new clsReturnFile();
            // On closing, the return file for the File_No in the first assessee row is read. This
            // needs dtAssesseeInfo to hold a row.
            r.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// The attribute stops the runtime from inlining or optimizing this handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
        private void frmITR516_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Each key is tested on its own and maps to one toolbar action, from F2 (fill from
            // computation) through F11 (upload).
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F6)
            {
                PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }

            if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            // Escape ends the whole application through ProjectData.EndApp, not just this form.
            if (e.KeyCode == Keys.Escape)
            {
                ProjectData.EndApp();
            }
        }

        /// <summary>
        /// Row 17 gets each loss minus the amount already set off in row 16, with columns 2, 3 and
        /// 4 for house property, business and other sources. For example, an HP loss of 50000 with
        /// 30000 set off gives 20000. Empty text reads as 0 through Val.
        /// </summary>
        private void SchLossRemCYLA()
        {
            sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = (Conversion.Val(txtHPLoss.Text) - Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value));
            sprCurrYearSetoff_Sheet1.Cells[17, 3].Value = (Conversion.Val(txtBPLoss.Text) - Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value));
            sprCurrYearSetoff_Sheet1.Cells[17, 4].Value = (Conversion.Val(txtOSLoss.Text) - Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value));
        }

        /// <summary>
        /// A change to any of the three loss boxes recomputes all three columns.
        /// </summary>
        private void txtHPLoss_TextChanged(object sender, EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void txtBPLoss_TextChanged(object sender, EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void txtOSLoss_TextChanged(object sender, EventArgs e)
        {
            SchLossRemCYLA();
        }
    }
}

/*
 * Handles the events of the ITR-2 return form and the helpers they use. These cover growing grid
 * rows, keeping totals between the capital-gains, TDS and agricultural-income fields, and choosing
 * which saved JSON return to reload when the return type changes. They also fill the form from the
 * computation database, and build the ITR-V acknowledgement from a Word template. Much of it
 * shares form-level state: blnLoadFormITR suppresses recalculation and reloading while the form is
 * being filled, and strAckNo/strAckDate feed the receipt fields. Several handlers call one another
 * directly with null arguments to force a recompute, so their order matters.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using ElveTra;
using System.Windows.Forms;
using DataTable = System.Data.DataTable;
using Syncfusion.DocIO.DLS;
using Paragraph = Syncfusion.DocIO.DLS.WParagraph;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Hooks the form-level handlers and creates the empty DataTables before
        /// InitializeComponent runs. Later handlers can then rely on those tables and on intM
        /// starting at zero.
        /// </summary>
        public frmITR2U_24() : base()
        {
            FormClosing += frmITR2_FormClosing;
            KeyDown += frmITR3_KeyDown;
            Load += frmITR2_Load;
            intM = 0;
            dtTaxDetails = new DataTable();
            dtAssesseeInfo = new DataTable();

            dtSal_89A = new DataTable();
            dtLTCG_Improve = new DataTable();
            dtESOP = new DataTable();
            InitializeComponent();
        }

        /// <summary>
        /// Writes one validation message into column 0 of the validation grid, adding a row when
        /// IntRowNum is at or past the end. It grows the grid by only one row per call, so callers
        /// must write rows in sequence, each index at most the current RowCount.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // A zero-based row index equal to RowCount means the row does not exist yet; for
            // example, with RowCount 3, row 3 needs a fourth row.
            if (IntRowNum + 1 > sprValidation_Sheet1.RowCount)
                sprValidation_Sheet1.RowCount++;
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Jumps to the source of a validation message. Column 0's Tag holds the tab to select, and
        /// column 1's Tag holds a control name; rows whose column 1 Tag is empty are ignored.
        /// </summary>
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (!string.IsNullOrEmpty(Conversions.ToString( sprValidation_Sheet1.Cells[e.Row, 1].Tag)))
            {
                FarPoint.Win.Spread.Cell withBlock = sprValidation_Sheet1.Cells[e.Row, 0];
                // SelectTab is called late-bound with a by-reference argument array, and copyBack
                // lets any value the call writes back replace the cell's Tag.
                object[] args = new[] { withBlock.Tag };
                bool[] copyBack = new bool[] { true };
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", args, null, null, copyBack, true);

                if (copyBack[0])
                    withBlock.Tag = args[0];
                System.Windows.Forms.Control tmpControl = new System.Windows.Forms.Control();
                tmpControl.Name = Convert.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                tmpControl.Focus();
                // The same column 0 Tag is then read as a short and used to size the grid for the
                // selected tab, so it must hold a number.
                SetSpreadWidth(Conversions.ToShort(sprValidation_Sheet1.Cells[e.Row, 0].Tag));
            }
        }

        /// <summary>
        /// When the user advances past the last cell, a row is inserted right after the last
        /// non-empty row rather than appended. Trailing blank rows therefore stay below the data.
        /// </summary>
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1);
        }

        /// <summary>
        /// This grid, unlike the schedule grids above, grows by appending one row at the very end.
        /// </summary>
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprOSOther_Sheet1.RowCount++;
        }

        private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprTDS26QB_Sheet1.RowCount++;
        }

        /// <summary>
        /// Rebuilds the seller TDS total from scratch on every edit by summing column 9 of each
        /// non-empty row of the 26QB grid.
        /// </summary>
        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The reset to zero is needed because the loop accumulates through the text box
            // itself; without it, each change would add onto the previous total.
            txtSellerTDS.Text = Conversions.ToString(0);
            for (int i = 0; i <= sprTDS26QB_Sheet1.NonEmptyRowCount - 1; i++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 9].Value));
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization | global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            // Reacts only after the form has finished loading, so setting the combo during load
            // does not trigger reloads or prompts.
            if (blnLoadFormITR == false)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches. A non-empty
                    // result means a saved revised return exists and is reloaded instead of the
                    // computation.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        // Details are filled first and the saved JSON is imported afterwards, so
                        // the saved values overwrite the freshly filled ones.
                        FillITRDetails("");

                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        // With no saved file, the user chooses between refilling everything from
                        // the computation (which clears the form) and keeping the current data.
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }

                    // Each special return type sets its return code and copies the stored
                    // acknowledgement number and date, then returns early. The original-return
                    // handling below then applies only to the remaining types.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Unlike the revised and defective branches, this one marks a reloaded file in
                    // blue rather than red.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");

                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                            ClearForm();
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }

                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    // Same flow as the revised branch, but it uses the defective-return file and
                    // sets the 139(9) response return code.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");

                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }

                // For any other return type, the plain saved return is reloaded after clearing the
                // form if it exists; otherwise the label just states that data comes from the
                // computation.
                if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    ClearForm();
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                }
            }
        }

        /// <summary>
        /// Refills the form from the computation database after clearing it. It also disables both
        /// tax-regime combos, so those choices come only from the database fill.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            ClearForm();
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            FillFromDataBase_Bank_Sal_HP_OS();
            txtReceiptNo.Text = strAckNo;
            // The stored acknowledgement date is copied only when it parses as a date, which keeps
            // invalid text out of the masked date field.
            if (Information.IsDate(strAckDate))
            {
                mskRetDate.Text = strAckDate;
            }


            Cursor = Cursors.Default;
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = Color.Blue;
        }

        /// <summary>
        /// Converts an integer to Roman numerals, processing the decimal digits from ones up to
        /// hundreds. bytCase 1 gives upper case and any other value gives lower case; zero returns
        /// "0" and negatives get a leading minus.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRomanRet = default;// convert an Arabic number to a Roman numeral
            if (n == 0)
                FormatRomanRet = "0";
            else
            {
                string lst;
                if (bytCase == 1)
                    lst = "IVXLCDM";
                else
                    lst = "ivxlcdm";
                int m;
                string r = "";
                int i = 1;
                // Works on the absolute value; the sign is restored at the end.
                m = (int)Math.Abs(n);
                // Each pass takes the lowest digit and uses the letter pair at position i (I/V,
                // X/L, C/D) plus the next unit letter for 9. For example, 1994 gives 4 → "IV",
                // then 9 → "XC" in front, then 9 → "CM" in front, leaving m = 1.
                do
                {
                    int digit = m % 10;
                    m = m / 10;
                    switch (digit)
                    {
                        case var @case when 0 <= @case && @case <= 3:
                            {
                                // For 0 to 3, PadLeft adds exactly digit copies of the unit letter
                                // to the left of what is already built, since the target length is
                                // digit plus the current length.
                                r = r.PadLeft(Convert.ToInt16(digit + Strings.Len(r)), Conversions.ToChar(Strings.Mid(lst, i, 1)));
                                break;
                            }

                        case 4:
                            {
                                r = Strings.Mid(lst, i, 2) + r;
                                break;
                            }

                        case var case1 when 5 <= case1 && case1 <= 8:
                            {
                                // For 5 to 8, digit − 5 unit letters are padded on, then the
                                // five-letter goes in front; for example, 7 gives "V" + "II".
                                r = Strings.Mid(lst, i + 1, 1) + r.PadLeft(Convert.ToInt16(digit - 5 + Strings.Len(r)), Conversions.ToChar(Strings.Mid(lst, i, 1)));
                                break;
                            }

                        case 9:
                            {
                                r = Strings.Mid(lst, i, 1) + Strings.Mid(lst, i + 2, 1) + r;
                                break;
                            }
                    }

                    // i advances 1, 3, 5, so the loop runs exactly three times (ones, tens,
                    // hundreds) before stopping at 7.
                    i = i + 2;
                }
                while (!(i > 5));
                // Whatever remains in m is the thousands count, written as that many M's; for
                // example, 1994 finishes as "M" + "CMXCIV". This is always upper case, even when
                // lower-case output was requested.
                r = r.PadLeft(Convert.ToInt16(m + Strings.Len(r)), 'M');
                if (n < 0)
                    r = "-" + r;
                FormatRomanRet = r;
            }

            return FormatRomanRet;
        }


        /// <summary>
        /// Requires a PAN before building the ITR-V, because the PAN is part of the output file
        /// name.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }

            Cursor = Cursors.WaitCursor;
            ITR_V_Word();
            Cursor = Cursors.Default;
        }

        private void ITR_V_Word()
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            // Opens the ITR-V template from the application's Report folder and fills its named
            // bookmarks. Each inserted value uses one shared bold 9-point Times New Roman format.
            Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + "\\Report\\ITR-V", Syncfusion.DocIO.FormatType.Word2003);
            Syncfusion.DocIO.DLS.BookmarksNavigator navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
            Syncfusion.DocIO.DLS.WCharacterFormat format = new Syncfusion.DocIO.DLS.WCharacterFormat(document);

            format.Bold = true;
            format.FontSize = 9;
            format.FontName = "Times New Roman";

            // Joins first, middle and last names with single spaces, skipping empty middle or last
            // names so no double spaces appear.
            string strName = txtFirstName.Text;
            if (!string.IsNullOrEmpty(txtMiddleName.Text))
                strName = strName + " " + txtMiddleName.Text;
            if (!string.IsNullOrEmpty(txtLastName.Text))
                strName = strName + " " + txtLastName.Text;

            string SourceAddress = string.Empty;
            // Looks up the local machine's addresses and keeps an IPv4 one. If there are several,
            // the last in the list wins; if there are none, the field stays empty.
            var host = Dns.GetHostEntry(Dns.GetHostName());
            foreach (var ip in host.AddressList)
            {
                if (ip.AddressFamily == AddressFamily.InterNetwork)
                {
                    SourceAddress = ip.ToString();
                }
            }
            navigator.MoveToBookmark("PIName");
            navigator.InsertText(strName).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("AY");
            navigator.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIPAN");
            navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(format);

            navigator.MoveToBookmark("PIFilled");
            navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIFormNo");
            navigator.InsertText("ITR - 2").ApplyCharacterFormat(format);

            navigator.MoveToBookmark("PIAckNo");
            navigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIVName");
            navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PISon");
            navigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIVAckNo");
            navigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIVCapacity");
            navigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(format);
            // This bookmark receives the verification PAN text box value.
            navigator.MoveToBookmark("PIVACCNo");
            navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PIDtOfSubmission");
            // The submission date is the current system date at the time of printing, not the
            // stored acknowledgement date.
            navigator.InsertText(DateAndTime.DateString).ApplyCharacterFormat(format);
            navigator.MoveToBookmark("PiSourceAddress");
            navigator.InsertText(SourceAddress).ApplyCharacterFormat(format);
            // Saves under ITRWord as "ITR-V-<PAN> AY <year>.docx"; both branches below rely on
            // this exact name.
            document.Save(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");

            if (chkPDF.Checked == true)
                TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString());
            else
                System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");


            Cursor = Cursors.Default;
        }

        /// <summary>
        /// When a combo in column 2 of the grid closes on a value containing a hyphen, the value is
        /// split. The text before the first hyphen stays in column 2, and the text between the
        /// first and second hyphens goes to column 3, both trimmed; for example, "A - B" leaves "A"
        /// and "B". Values without a hyphen are left alone.
        /// </summary>
        private void sprOs2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strRelation = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-") == true)
            {
                strRelation = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strRelation, "-", -1, Constants.vbBinaryCompare)[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strRelation, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation();
        }



        /// <summary>
        /// Runs the separate JSON validator for the "2U" return type; it does not use this form's
        /// own validation list.
        /// </summary>
        private void picValidateXML_Click(object sender, EventArgs e)
        {
            JsonValidationSW validatejson = new JsonValidationSW();
            validatejson.ITRSelection("2U");
        }


        /// <summary>
        /// Copies column 10 of the capital-gains set-off grid into the current-year set-off grid
        /// and the summary text boxes. Unless the manual-edit checkbox is ticked, the set-off is
        /// recomputed first.
        /// </summary>
        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (chkEditGCSetoff.Checked == false)
                CGSetOff();

            // Rows 1–3 map to set-off rows 3–5, and rows 5–6 map to rows 7–8. Rows 4 and 7 go only
            // to the DTAA special-rate boxes.
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));

            // These boxes take the raw cell value rather than its Val conversion, so the cell's
            // own formatting carries through.
            txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCGAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);

            txtLTCG10Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);

            // The total is the sum of rows 1 to 7 of column 10; for example, 1000, 0, 500, 0,
            // 2000, 0, 0 gives 3500.
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }

        /// <summary>
        /// Keeps the 80G amount equal to the total donations on every edit.
        /// </summary>
        private void txtTotalDonations_TextChanged(object sender, EventArgs e)
        {
            txt80GAmt.Text = txtTotalDonations.Text;
        }

        /// <summary>
        /// Gross agricultural income is net income minus expenditure and unabsorbed amounts,
        /// floored at zero; for example, 100000 − 30000 − 80000 = −10000 is shown as 0. It updates
        /// only when the net figure changes.
        /// </summary>
        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            txtGrossAgri.Text = Conversions.ToString(Conversion.Val( txtNetAgriIncome.Text) - Conversion.Val( txtExpenditureIncome.Text) - Conversion.Val( txtUnabsorbedAgriIncome.Text));
            if (Conversion.Val( txtGrossAgri.Text) < 0d)
                txtGrossAgri.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Row 44 and row 51 of the short-term gains grid carry button cells that open their detail
        /// panels at fixed positions and sizes. Other rows do nothing.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            switch (e.Row)
            {
                case 44:
                    {
                        pnlSTCG1.BringToFront();
                        pnlSTCG1.Visible = true;
                        pnlSTCG1.Location = new Point(158, 507);
                        pnlSTCG1.Size = new Size(800, 93);
                        break;
                    }

                case 51:
                    {
                        pnlSTCG2.BringToFront();
                        pnlSTCG2.Visible = true;
                        pnlSTCG2.Location = new Point(10, 380);
                        pnlSTCG2.Size = new Size(927, 144);
                        break;
                    }
            }
        }

        /// <summary>
        /// blnLoadFormITR is compared as an object with false, so totals recalculate only after the
        /// form has finished loading.
        /// </summary>
        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (string.Equals(blnLoadFormITR, false))
                CalculateTotalCG();
        }

        /// <summary>
        /// Hides the panel and recomputes, which pushes the detail total back into row 44 of the
        /// main grid.
        /// </summary>
        private void btnSTCG1_Click(object sender, EventArgs e)
        {
            pnlSTCG1.Visible = false;
            sprSTCG1_Change(null, null);
        }

        private void btnSTCG2_Click(object sender, EventArgs e)
        {
            // The DTAA detail total must be recomputed before it is read; otherwise row 51 would
            // receive a stale not-chargeable amount.
            sprSTCG2_Change(null, null);
            // A new button cell is assigned so the button's caption shows the amount while Value
            // holds it numerically.
            FarPoint.Win.Spread.CellType.ButtonCellType bttnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            pnlSTCG2.Visible = false;
            bttnCell.Text = txtSTCGNotChargeableToTaxDTAA.Text;

            sprSTCG_Sheet1.Cells[51, 4].CellType = bttnCell;
            sprSTCG_Sheet1.Cells[51, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            // Called directly because setting cells in code is not relied on to raise this grid's
            // change event.
            sprSTCG_Change(null, null);
        }

        private void sprSTCG1_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSTCG1_Sheet1.RowCount++;
        }

        private void sprSTCG2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprSTCG2_Sheet1.RowCount++;
        }

        /// <summary>
        /// Sums column 4 of every non-empty detail row and writes the amount into row 44 as both
        /// button caption and value. It then recalculates the main totals.
        /// </summary>
        private void sprSTCG1_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            FarPoint.Win.Spread.CellType.ButtonCellType bttnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double Amount = 0;
            for (int i = 0; i <= sprSTCG1_Sheet1.NonEmptyRowCount - 1; i++)
                Amount = Amount + Conversion.Val(sprSTCG1_Sheet1.Cells[i, 4].Value);
            bttnCell.Text = Conversions.ToString(Amount);
            sprSTCG_Sheet1.Cells[44, 4].CellType = bttnCell;
            sprSTCG_Sheet1.Cells[44, 4].Value = Amount;
            sprSTCG_Change(null, null);
        }

        /// <summary>
        /// Sums column 0 of the DTAA detail rows and rounds the total to whole units. Math.Round
        /// defaults to rounding halves to even, so 2.5 becomes 2.
        /// </summary>
        private void sprSTCG2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double Amount = 0;
            for (int i = 0; i <= sprSTCG2_Sheet1.NonEmptyRowCount - 1; i++)
                Amount = Amount + Conversion.Val(sprSTCG2_Sheet1.Cells[i, 0].Value);
            txtTotalSTCGDTAA.Text = Conversions.ToString(Math.Round(Amount, 0));

            // The not-chargeable amount is the rounded total minus the part taxed at the special
            // Indian rate; for example, 2000 − 800 = 1200, and it can go negative.
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
        }

        /// <summary>
        /// Toggles the tenant panel at a fixed location and size. The co-owner panel is hidden in
        /// both cases, so the two never show together.
        /// </summary>
        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            if (grbTenant.Visible == false)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(11, 56);
                grbTenant.BringToFront();
                grbTenant.Size = new Size(700, 200);
                grbCoOwnProperty.Visible = false;
            }
            else
            {
                grbTenant.Visible = false;
                grbCoOwnProperty.Visible = false;
            }
        }
    }
}

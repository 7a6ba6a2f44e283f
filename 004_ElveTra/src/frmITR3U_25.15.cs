/*
 * Builds an acknowledgement Word document from the assessee's form fields and keeps derived tax
 * boxes in step as their inputs change. It also grows spreadsheet grids when entry moves past
 * their end, and records in the shared module field TPITRMod1.activeSpread which grid was last
 * clicked. When the return type changes, it chooses which saved JSON return to load: revised,
 * intimation, defective or the base file. If that file is missing, it offers to clear the form and
 * refill it from the computation. The constructor subscribes the form's Load, KeyDown and
 * FormClosing handlers and creates every DataTable before InitializeComponent runs.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.ComponentModel;
using System.Drawing;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {

        /// <summary>
        /// Fills the template's bookmarks one by one with the DocIO BookmarksNavigator. It saves
        /// the result under ITRWord as PAN + first four characters of strAY + "_ITR3U_Ack.docx",
        /// then either passes that path to ConvertPDF or opens the .docx, depending on chkPDF.
        /// </summary>
        private void AcknowledgementPreview()
        {
            // Only a PAN box with no characters at all stops here; the message shows and the
            // method returns before the wait cursor is set or any file is touched.
            if (string.Compare(txtPAN.Text, "") == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }
            Cursor = Cursors.WaitCursor;
            string strPath = Application.StartupPath + "\\Report" + "\\Acknowledgement20U";
            // The template path has no extension, and the file is read as Docx regardless.
            var document = new WordDocument(Application.StartupPath + "\\Report" + "\\Acknowledgement20U", FormatType.Docx);
            // Get the Bookmarks from the template and replace with user input data
            BookmarksNavigator BN = new BookmarksNavigator(document);
            // Bold 11-point Times New Roman is applied only where ApplyCharacterFormat is called,
            // which is the three name parts and the verification block. Every other bookmark keeps
            // the template's own formatting.
            WCharacterFormat characterformat = new WCharacterFormat(document);
            WCharacterFormat chrFormat = new WCharacterFormat(document);
            characterformat.Bold = true;
            characterformat.FontSize = 11f;
            characterformat.FontName = "Times New Roman";
            BN.MoveToBookmark("AY");
            BN.InsertText(Strings.Trim(TPITRMod1.strAY));
            BN.MoveToBookmark("ReceivedWithanks");
            // Trim removes only outer spaces, so a blank middle name leaves two spaces inside;
            // first "A", middle "", last "B" gives "A  B".
            BN.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
            BN.MoveToBookmark("FirstName");
            BN.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("MiddleName");
            BN.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("LastName");
            BN.InsertText(txtLastName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("FormNumber");
            BN.InsertText("ITR-3U");
            BN.MoveToBookmark("Status");
            BN.InsertText(cboStatus.Text);
            BN.MoveToBookmark("filed_us");
            BN.InsertText(cboReturnCode.Text);
            BN.MoveToBookmark("eAckNo");
            BN.InsertText(txtITRUAck.Text);
            BN.MoveToBookmark("PAN1");
            // The PAN is split one character per bookmark using 1-based Mid. If the PAN has fewer
            // than ten characters, Mid returns an empty string for the missing positions, so an
            // 8-character value leaves PAN9 and PAN10 blank.
            BN.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
            BN.MoveToBookmark("PAN2");
            BN.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
            BN.MoveToBookmark("PAN3");
            BN.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
            BN.MoveToBookmark("PAN4");
            BN.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
            BN.MoveToBookmark("PAN5");
            BN.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
            BN.MoveToBookmark("PAN6");
            BN.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
            BN.MoveToBookmark("PAN7");
            BN.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
            BN.MoveToBookmark("PAN8");
            BN.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
            BN.MoveToBookmark("PAN9");
            BN.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
            BN.MoveToBookmark("PAN10");
            BN.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
            BN.MoveToBookmark("FlatDoorBuilding");
            BN.InsertText(txtAddress1.Text);
            BN.MoveToBookmark("NameOfPremises");
            BN.InsertText(txtAddress2.Text);
            BN.MoveToBookmark("RoadStreet");
            BN.InsertText(txtAddress3.Text);
            BN.MoveToBookmark("AreaLocality");
            BN.InsertText(txtAddress4.Text);
            BN.MoveToBookmark("TownCity");
            BN.InsertText(txtCity.Text);
            BN.MoveToBookmark("State");
            BN.InsertText(cboState.Text);
            BN.MoveToBookmark("Country");
            BN.InsertText(cboCountry.Text);
            BN.MoveToBookmark("PIN1");
            // The PIN is spread over six single-character bookmarks in the same way, and positions
            // past the end of a short PIN stay blank.
            BN.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
            BN.MoveToBookmark("PIN2");
            BN.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
            BN.MoveToBookmark("PIN3");
            BN.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
            BN.MoveToBookmark("PIN4");
            BN.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
            BN.MoveToBookmark("PIN5");
            BN.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
            BN.MoveToBookmark("PIN6");
            BN.InsertText(Strings.Mid(txtPIN.Text, 6, 1));

            // Empty unless an IPv4 address is found below, so the IPAddress bookmark can receive
            // an empty string.
            string ip = string.Empty;
            // Resolves the local machine's own host name and walks every address it returns.
            foreach (IPAddress ip2 in Dns.GetHostEntry(Dns.GetHostName()).AddressList)
            {
                // Only IPv4 (InterNetwork) entries are taken and IPv6 entries are skipped. Each
                // match overwrites the last, so the final IPv4 address in the list is the one
                // printed.
                if (ip2.AddressFamily == AddressFamily.InterNetwork)
                {
                    ip = ip2.ToString();
                }
            }

            BN.MoveToBookmark("AckDate");
            BN.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("IPAddress");
            BN.InsertText(ip).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("AckPan");
            BN.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("VerifiedPerson");
            BN.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);

            // Some amounts are copied as typed, while others are routed through Val and then
            // ToString. Val turns blank text into "0" and stops at the first character it can't
            // parse, so "1,000" becomes "1", whereas the raw copies keep blanks and commas.
            BN.MoveToBookmark("Ack1b");
            BN.InsertText(txtITRUTotIncPartBTI.Text);
            BN.MoveToBookmark("Ack1b1");
            BN.InsertText(txtITRUtotInconLastValidRet.Text);
            BN.MoveToBookmark("Ack1e");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
            BN.MoveToBookmark("Ack1f");
            BN.InsertText(txtITRUAddiTaxLia.Text);
            BN.MoveToBookmark("Ack1g");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text)));
            BN.MoveToBookmark("Ack1h");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text)));
            BN.MoveToBookmark("Ack1i");
            BN.InsertText(txtITRUTaxDue.Text);

            // The saved name depends on txtPAN and strAY, so two saves for the same PAN and year
            // write to the same file.
            document.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");

            if (chkPDF.Checked)
            {
                // ConvertPDF receives the saved path without its .docx extension.
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack");
            }
            else
            {
                // With PDF unchecked, the saved .docx path itself is passed to Process.Start.
                Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");
            }
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Gross tax payable is the larger of deemed tax and gross tax liability. The same formula
        /// sits in both TextChanged handlers, so editing either box updates it; deemed 50000 and
        /// liability 42000 give 50000. When the two are equal, the liability value is taken, which
        /// is the same number.
        /// </summary>
        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            // txtTaxInc17 mirrors the payable box after Val, so a blank result shows as "0".
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
            // Deemed tax is written to row 0, column 5 of the AMTC grid; the liability handler
            // writes its own value to row 1 of the same column.
            sprSchAMTC16_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
            sprSchAMTC16_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }

        /// <summary>
        /// The difference between aggregate liability and taxes paid goes to exactly one box.
        /// Liability 12000 and paid 15000 give payable 0 and refund 3000, and equal values give 0
        /// in both. Both handlers use the same pair of formulas so either edit recomputes both
        /// boxes.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        /// <summary>
        /// Event subscriptions, flags and all DataTables are set up before InitializeComponent, so
        /// these fields exist once the designer code and the Load handler run.
        /// </summary>
        public frmITR3U_25()
        {
            this.FormClosing += frmITR3_FormClosing;
            this.KeyDown += frmITR3_KeyDown;
            this.Load += frmITR3_Load;
            blnDoNotRoundChallan = false;

            // Cell type for the business activity code dropdown, created here so it exists before
            // the grids are built.
            mcbBusinessCode = new MultiColumnComboBoxCellType(); // Business Activity code dropdown.

            dtAssesseeInfo = new DataTable();
            dtTaxDetails = new DataTable();
            dtSal_89A = new DataTable();
            dtLTCG_2dDed = new DataTable();
            dtLTCG_10dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtLTCG_2a = new DataTable();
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
            dtESOP = new DataTable();
            intM = 0;
            bwAck = new BackgroundWorker();
            dtBusCode = new DataTable();
            InitializeComponent();
        }

        /// <summary>
        /// AdvanceNext is true when entry moves forward past the last cell. Adding one row gives
        /// the user a fresh line instead of leaving the grid; moving backward adds nothing.
        /// </summary>
        private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprMinorIncome_Sheet1;
                sheetview.RowCount++;
            }
        }

        /// <summary>
        /// Same forward-advance rule: one row is appended to this income grid each time entry moves
        /// past its end.
        /// </summary>
        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprIncChargebleIT3_Sheet1;
                sheetview.RowCount++;
            }
        }

        /// <summary>
        /// Partner detail rows grow one at a time as the user advances forward beyond the last
        /// cell.
        /// </summary>
        private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprSchIFPartenerDetail_Sheet1;
                sheetview.RowCount++;
            }
        }

        /// <summary>
        /// Recomputes row 9, column 3 whenever the grid changes. It is nonzero only when row 5 is
        /// above 0 and row 6 is above 2000000; the &amp; evaluates both tests. Then row 7 above 0
        /// gives Round(row7 × 0.09), so 100000 becomes 9000. Otherwise the result is Round(row8 ×
        /// 0.185), so 100000 becomes 18500.
        /// </summary>
        private void sprSCHAMT_Change(object sender, ChangeEventArgs e)
        {
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[5, 3].Value)) > 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[6, 3].Value)) > 2000000.0)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[7, 3].Value)) > 0.0)
                {
                    // Math.Round with no mode rounds halves to the nearest even number, so 2.5
                    // becomes 2 and 3.5 becomes 4.
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[7, 3].Value)) * 0.09);
                }
                else
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[8, 3].Value)) * 0.185);
            }
            else
            {
                sprSCHAMT_Sheet1.Cells[9, 3].Value = 0;
            }
            // txtdeemedIncome receives row 9, clamped so a negative result shows as 0.
            txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[9, 3].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[9, 3].Value))));
            // Only the exact text "No" copies row 6's amount into txtDeemedTot115JC; any other
            // selection, including blank, writes 0.
            if (string.Compare(cboNewTaxRegime.Text, "No") == 0)
            {
                txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[6, 3].Value)));
            }
            else
                txtDeemedTot115JC.Text = Conversions.ToString(0);
        }

        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprAuditSec_Sheet1;
                sheetview.RowCount++;
            }
        }

        /// <summary>
        /// Unlike the row-based grids, this one grows sideways. Each forward advance adds a
        /// property column through HPAdvanceNext.
        /// </summary>
        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                HPAdvanceNext();
            }
        }

        /// <summary>
        /// Appends one column and clones its neighbour. The header takes the previous column's
        /// width and font, and its label is the new column count minus 1, so going from 3 to 4
        /// columns labels the new one "3". Then each row up to the last non-empty row copies font,
        /// cell type and formula from the column to its left, while rows below that are left
        /// untouched.
        /// </summary>
        private void HPAdvanceNext()
        {
            SheetView sheetview = sprHouseProperty_Sheet1;
            sheetview.ColumnCount++;
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            // Val("1") is a double, so the subtraction is done in floating point before being
            // turned into the label text.
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversion.Val("1"));
            sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;

            int intLoop = sprHouseProperty_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= intLoop; i++)
            {
                sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
            }
        }

        /// <summary>
        /// TDS rows grow one at a time on forward advance, the same as the other list grids.
        /// </summary>
        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprTDS26QB_Sheet1;
                sheetview.RowCount++;
            }
        }

        /// <summary>
        /// Hands validation to JsonValidationSW with form code "3U" and an empty second argument.
        /// </summary>
        private void picValidateXML_Click(object sender, EventArgs e)
        {
            var JVSW = new JsonValidationSW();
            JVSW.ITRSelection("3U", "");
        }

        /// <summary>
        /// Sets the tooltip text on hover, each time the pointer rests on the picture.
        /// </summary>
        private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number");
        }

        /// <summary>
        /// Every return-code change restores the receipt number and return date from the stored
        /// acknowledgement fields, overwriting whatever was typed there.
        /// </summary>
        private void cboReturnCode_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = strAckNo;
            mskRetDate.Text = strAckDate;
        }


        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            if (!blnLoadFormITR)
            {
                if (string.Compare(cboReturnType.Text, "Revised") == 0)
                {
                    // Dir returns an empty string when no file matches, so this branch runs only
                    // if the revised file exists. FillITRDetails("") runs first and ImportFromJson
                    // then loads the saved revised data.
                    if (string.Compare(FileSystem.Dir(streReturnFileRevised), "") != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    // These are set after loading in every revised path, so imported or recomputed
                    // data can't leave a different return code, receipt number or date behind.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (string.Compare(cboReturnType.Text, "Rectification") == 0)
                {
                    // Rectification shows its notice and moves focus first, then follows the same
                    // saved-or-computation choice using the intimation file; it doesn't set the
                    // return code.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (string.Compare(FileSystem.Dir(streReturnFileIntimation), "") != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (string.Compare(cboReturnType.Text, "Defective Return u/s139(9)") == 0)
                {
                    // Defective returns follow the same pattern with the D-suffixed file and then
                    // fix the return code text for a response to notice.
                    if (string.Compare(FileSystem.Dir(streReturnFileDefective), "") != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (string.Compare(FileSystem.Dir(streReturnFile), "") != 0)
                {
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = System.Drawing.Color.Red;
                }

                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                }
            }
        }

        /// <summary>
        /// Each mouse-down stores the clicked grid in the shared module field, so code elsewhere
        /// that reads activeSpread acts on whichever grid was clicked last.
        /// </summary>
        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        private void sprAuditReport_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditReport;
        }

        private void sprsal171_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsal171;
        }

        private void sprsal172_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal172;
        }

        private void sprsal173_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal173;
        }

        /// <summary>
        /// Each salary grid adds one row when entry advances past its end.
        /// </summary>
        private void sprsal171_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprsal171_Sheet1;
                sheetview.RowCount++;
            }
        }

        private void sprsal172_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprSal172_Sheet1;
                sheetview.RowCount++;
            }
        }

        private void sprsal173_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetview = sprSal173_Sheet1;
                sheetview.RowCount++;
            }
        }
    }
}

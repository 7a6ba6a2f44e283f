/*
 * Event handlers for the ITR-2 return form: printing whichever spread sheet was last clicked,
 * keeping running totals and tax-payable/refund boxes in step with their inputs, showing toolbar
 * tooltips, and building the acknowledgement document. Most handlers read text boxes with
 * Conversion.Val, so blank or non-numeric text counts as 0 and never throws. The print and
 * acknowledgement paths both read state held on TPITRMod1 (activeSpread, strAY, DBPath) that must
 * be set before they run. Tax payable and refund are derived in two handlers with the same logic,
 * so a change to either input recomputes both outputs.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Prints the sheet stored in TPITRMod1.activeSpread, which must already be set by clicking
        /// a sheet; otherwise the user is told to click one first and nothing prints.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string additionalFooter = null;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // Builds the print header with Spread print control codes, where "/n" starts a new
            // line. Operators.AddObject adds the focused control's Tag late-bound, so whatever the
            // Tag holds is appended as a caption after the return type and before a final line
            // break.
            string header = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-2 /n /n", ActiveControl.Tag), "/n"));
            // A null sheet name becomes "", which matches no case, so nothing prints. Any sheet
            // not listed below also prints nothing and shows no message.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprSalary":
                    {
                        // The salary sheet always prints; its total only decides whether the
                        // footer is added. For example, if txtSalaryIncome holds "0", the sheet
                        // still prints without a total line.
                        if (Conversion.Val(txtSalaryIncome.Text) > 0d)
                        {
                            // Footer codes set a 9-point bold font and right-align the text before
                            // "Total:" and the box value.
                            additionalFooter = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
                        }

                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        break;
                    }

                case "sprHouseProperty":
                    {
                        // From here on, a sheet whose total box is zero, blank or non-numeric is
                        // not printed at all, not just printed without a footer.
                        if (Conversion.Val(txtHousePropIncome.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprCGDeduct":
                    {
                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0d)
                        {
                            // These footers have no space after "Total:", unlike the salary and
                            // house-property footers.
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if (Conversion.Val(txtOtherGrossIncome.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprDTAA":
                    {
                        if (Conversion.Val(txtDTAA.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80GA":
                    {
                        if (Conversion.Val(txtELgAmtDonationA.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprTDS16":
                    {
                        if (Conversion.Val(txtTotalTDS16.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTDS16A.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtSellerTDS.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
                        {
                            additionalFooter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        // Sheets with no matching total box are printed only when they have at
                        // least one non-empty row. The footer stays null, so they carry no total
                        // line.
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprMinorIncome":
                    {
                        if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprSTCG1":
                    {
                        if (sprSTCG1_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprSTCG2":
                    {
                        if (sprSTCG2_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "sprDeduct8":
                    {
                        if (sprDeduct8_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80GGC":
                    {
                        if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }

                case "spr80DD":
                    {
                        if (spr80DD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, additionalFooter);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Rebuilds txtDTAA from scratch on every cell change by summing column 0 of each non-empty
        /// row in sprOS2. For Non-Resident status, column 6 decides each row: "Yes" adds the row's
        /// amount, while "No" sets the running total back to 0, discarding earlier rows.
        /// </summary>
        private void spros2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starting at 0 means an empty sheet leaves the box at 0. NonEmptyRowCount − 1 is then
            // −1, so the loop body never runs.
            txtDTAA.Text = Conversions.ToString(0);
            var loopTo = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // The non-& operator evaluates both comparisons every time. Example for
                // Non-Resident rows [100 Yes, 50 No, 30 Yes]: 100, then reset to 0, then 30.
                if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
                else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtDTAA.Text = Conversions.ToString(0);
                }
                else
                {
                    // Residents, and Non-Residents whose column 6 is neither "Yes" nor "No", add
                    // every row. For example, 100 and 50 give 150.
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
                }
            }
        }

        /// <summary>
        /// Recomputes payable or refund when taxes paid changes. txtAggregateLiability_TextChanged
        /// repeats the same logic, so editing either input keeps both outputs consistent.
        /// </summary>
        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            // A positive difference means tax is owed. Example: liability 12000 and paid 9000 give
            // 3000, which is passed to RoundNumberToNearest10 and then Math.Round, and refund is
            // forced to 0.
            if (Conversion.Val(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)) > 0d)
            {
                txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text))));
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                // A zero or negative difference goes to the refund branch. Example: liability 9000
                // and paid 12000 give 3000 for refund and 0 for payable. Equal amounts yield the
                // rounded value of 0 as refund.
                txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text))));
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
        {
            // Copies the allowable deduction total into the Chapter VI-A box; Val makes blank text
            // show as 0.
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text));
        }

        private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
        {
            // Rebuilds total TDS from three boxes, but only when txtTotalTDS16 changes. Val turns
            // blank parts into 0, so 1500, blank and 250 give 1750.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            // Mirrors total TCS into the TCS-paid box; blank text becomes 0.
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            // Toolbar tooltips are set on mouse entry; each text names the function key that runs
            // the same action.
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // The save tooltip is built on each entry, so it reflects the current TPITRMod1.DBPath
            // with "\ITR" appended.
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void Label112_Click(object sender, EventArgs e)
        {
            // Hands the validation-rules document address to the shell, which opens it in the
            // default handler.
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%202_Validation%20Rules_AY2024-25_V1.0.pdf#");
        }

        /// <summary>
        /// Same payable/refund rule as txtTotalTaxesPaid_TextChanged. Any change there must be
        /// matched here so the two stay in step.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)) > 0d)
            {
                txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text))));
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text))));
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Fills the acknowledgement template from the Report folder by writing form values at
        /// named bookmarks, then saves it as a .docx. It then opens the file or converts it to PDF,
        /// depending on chkPDF.
        /// </summary>
        private void AcknowledgementPreview21()
        {
            // The template path carries no file extension and is opened with FormatType.Docx.
            WordDocument wordDocument = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement21", FormatType.Docx);
            BookmarksNavigator bkn = new BookmarksNavigator(wordDocument);
            // This bold 9-point Times New Roman format is applied only to PAN, address and form
            // number; other bookmarks keep the template's own formatting.
            WCharacterFormat charFormat = new WCharacterFormat(wordDocument);
            _ = new WCharacterFormat(wordDocument);
            charFormat.Bold = true;
            charFormat.FontSize = 9f;
            charFormat.FontName = "Times New Roman";
            // Each InsertText writes at the bookmark most recently moved to, so every
            // MoveToBookmark must stay directly before its insert.
            bkn.MoveToBookmark("PAN");
            bkn.InsertText(txtPAN.Text).ApplyCharacterFormat(charFormat);
            bkn.MoveToBookmark("AY");
            bkn.InsertText(Strings.Trim(TPITRMod1.strAY));
            bkn.MoveToBookmark("ReceivedWithanks");
            // Trim removes the outer spaces left when the first or last name is blank. A blank
            // middle name still leaves a double space inside.
            bkn.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
            bkn.MoveToBookmark("Address");
            // Address parts are joined with single spaces and not trimmed, so blank parts leave
            // extra spaces.
            bkn.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(charFormat);
            bkn.MoveToBookmark("FormNumber");
            bkn.InsertText("ITR-2").ApplyCharacterFormat(charFormat);
            bkn.MoveToBookmark("Status");
            bkn.InsertText(cboStatus.Text);
            bkn.MoveToBookmark("filed_us");
            bkn.InsertText(cboReturnCode.Text);
            bkn.MoveToBookmark("eAckNo");
            bkn.InsertText(txtReceiptNo.Text);
            string hostIP = "";
            // Walks every address of the local host and keeps the last IPv4 (InterNetwork) one; if
            // none is found, an empty string is written.
            var ips = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
            for (int i = 0, loopTo = ips.Length - 1; i <= loopTo; i++)
            {
                var ip = ips[i];
                if (ip.AddressFamily == AddressFamily.InterNetwork)
                {
                    hostIP = ip.ToString();
                }
            }

            bkn.MoveToBookmark("AckDate");
            bkn.InsertText(mskFormDate.Text);
            bkn.MoveToBookmark("IPAddress");
            bkn.InsertText(hostIP);
            bkn.MoveToBookmark("AckPan");
            bkn.InsertText(txtVerificationPAN.Text);
            bkn.MoveToBookmark("VerifiedPerson");
            bkn.InsertText(Strings.Trim(txtFullName.Text));
            bkn.MoveToBookmark("Ack1b");
            bkn.InsertText(txtBalanceTotalIncome.Text);
            bkn.MoveToBookmark("Ack1d");
            bkn.InsertText(txtAMTTotAdj.Text);
            bkn.MoveToBookmark("Ack1e");
            bkn.InsertText(txtNetTaxLiability.Text);
            bkn.MoveToBookmark("Ack1f");
            bkn.InsertText(txtTotalInterest.Text);
            bkn.MoveToBookmark("Ack1g");
            bkn.InsertText(txtAggregateLiability.Text);
            bkn.MoveToBookmark("Ack1h");
            bkn.InsertText(txtTotalTaxesPaid.Text);
            if (Conversion.Val(txtTaxPayable.Text) > 0d)
            {
                bkn.MoveToBookmark("Ack1i");
                bkn.InsertText("(+)" + txtTaxPayable.Text);
            }
            else if (Conversion.Val(txtRefund.Text) > 0d)
            {
                bkn.MoveToBookmark("Ack1i");
                bkn.InsertText("(-)" + txtRefund.Text);
            }
            else
            {
                bkn.MoveToBookmark("Ack1i");
                bkn.InsertText("0");
            }

            // The file name is the PAN, then "ACK_AY", then the first four characters of strAY, in
            // the ITRWord folder. Saving with the same PAN and year overwrites the earlier file.
            wordDocument.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            if (chkPDF.Checked)
            {
                // ConvertPDF is given the same path without ".docx", so it depends on the file
                // just saved above.
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4));
            }
            else
            {
                // Otherwise the saved .docx is opened by the shell in its default application.
                Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            }
        }

        /// <summary>
        /// When the user moves forward past the last cell, one blank row is appended right after
        /// the last non-empty row. With three filled rows, it is inserted at index 3.
        /// </summary>
        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }
    }
}
